-- Configuracion.accdb: the disk and processor that name this terminal.
CREATE TABLE t_bd_backup (disco TEXT, procesador TEXT);
