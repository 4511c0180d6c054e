-- actualizar.mdb: the disk and processor that name this terminal, for frmPrincipalSolver.
CREATE TABLE CONEXION (RUTA TEXT, PROCESADOR TEXT);
