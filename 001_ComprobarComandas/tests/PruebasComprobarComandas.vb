Imports System.Data.OleDb
Imports System.IO
Imports DisenoTicket
Imports UtilidadesNet
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xUnit builds a fresh instance for each test, so the field initialisers give every test its own
''' folder and database. The tests run one at a time because they change process-wide state: the
''' DataDirectory and the TZ variable.
''' </summary>
Public Class PruebasComprobarComandas
    ''' <summary>
    ''' This is the terminal as one string: the disk "C:\" and the name "CPU1" that NuevoForm1
    ''' passes to Form1, joined together. Rows of t_terminales and t_modoImpresion are written under
    ''' it.
    ''' </summary>
    Const Terminal As String = "C:\CPU1"
    ReadOnly carpeta As String = CarpetaNueva()
    ''' <summary>
    ''' Initialisers run in declaration order, so carpeta already exists when CrearBD builds the
    ''' database inside it.
    ''' </summary>
    ReadOnly cn As OleDbConnection = CrearBD(carpeta, "BaseDatos.accdb", "BaseDatos.sql")

    Private Function NuevoForm1() As Form1
        ' Set before the form is built, so the constructor already sees this test's folder as
        ' DataDirectory.
        AppDomain.CurrentDomain.SetData("DataDirectory", carpeta)
        Return New Form1(cn, "C:\", "CPU1", "no")
    End Function

    ' A sale of table 2 in room 3, not yet sent to the kitchen, with two lines to prepare.
    Private Sub CrearVenta()
        ' DateSerial(0,0,0) is the date that DateSerialFuncionaComoEnAccess pins to 30 November
        ' 1999. Terminar false keeps the sale among the open ones that ImprimirTicket reads.
        Grabar(cn, "INSERT INTO t_moviVentas (numventa, codMesa, codSalon, empleado, env_comanda, Terminar) VALUES (5, 2, 3, 'Ana', DateSerial(0,0,0), false)")
        ' Three units are pending, 1 Paella and 2 Tortilla, with importes 3.5 and 4. These give
        ' the six tickets for two kitchens and the preticket total of 7.5.
        Grabar(cn, "INSERT INTO t_linVentasMesas (numVenta, numLinea, codigo, articulo, precioUd, unidades, unidadesPrepara, importe) VALUES (5, 1, '1', 'Paella', 3.5, 1, 0, 3.5), (5, 2, '1', 'Tortilla', 2, 2, 0, 4)")
        Grabar(cn, "INSERT INTO t_mesas_p_restaurante (codigo, mesa) VALUES (2, '4')")
        Grabar(cn, "INSERT INTO t_salones_p_restaurante (codigo, nombre) VALUES (3, 'Terraza')")
        Grabar(cn, "INSERT INTO t_terminales (terminal) VALUES (?)", Terminal)
    End Sub

    Private Function Impresora(tipo As String) As String
        Dim fichero As String = Path.Combine(carpeta, tipo & ".txt")
        ' Port is empty, so Imprimir appends to DEVICE, which is this text file, and the test
        ' reads it back. '27,105' becomes the two cut characters found at the end of the ticket.
        Grabar(cn, "INSERT INTO t_impresora (Tipo, DEVICE, CARACTERES, SECUENCIA_CORTE, Port) VALUES (?, ?, 32, '27,105', '')", tipo, fichero)
        Return fichero
    End Function

    <Fact>
    Public Sub ArrancaYSigueOculto()
        ' Runs the built executable with no arguments, beside the two database files, and expects
        ' SigueArrancado to return true for it.
        Assert.True(SigueArrancado(Programa("001_ComprobarComandas", "ComprobarComandas.exe"), "", {"BaseDatos.accdb", "Configuracion.accdb"}))
    End Sub

    <Fact>
    Public Sub Timer1LimpiaConsultarComandasYLaVuelveAPonerALos15Minutos()
        Dim frm As Form1 = NuevoForm1()
        Grabar(cn, "INSERT INTO t_terminales (terminal, ConsultarComandas) VALUES (?, true)", Terminal)
        Grabar(cn, "INSERT INTO bDCentral (ruta) VALUES ('central')")
        ' While bDCentral has a row, the tick is expected to leave ConsultarComandas true.
        Llamar(frm, "Timer1_Tick", frm, EventArgs.Empty)
        Assert.Equal(True, Leer(cn, "SELECT ConsultarComandas FROM t_terminales"))

        ' A tick a minute: the first 15 clear it, the 16th has counted 15 minutes.
        Grabar(cn, "DELETE FROM bDCentral")
        For minuto As Integer = 1 To 15
            Llamar(frm, "Timer1_Tick", frm, EventArgs.Empty)
        Next
        Assert.Equal(False, Leer(cn, "SELECT ConsultarComandas FROM t_terminales"))

        Llamar(frm, "Timer1_Tick", frm, EventArgs.Empty)
        Assert.Equal(True, Leer(cn, "SELECT ConsultarComandas FROM t_terminales"))
    End Sub

    <Fact>
    Public Sub ComprobarPedidosAplicaLasOrdenesDelTerminalYLasBorra()
        Dim frm As Form1 = NuevoForm1()
        Grabar(cn, "INSERT INTO t_familia (codigo, zona) VALUES (1, 4)")
        ' The server's row names the action; the terminal's row holds its statements.
        Grabar(cn, "INSERT INTO t_consultaComandas (Terminal, tipoAccion, imprimirCocina) VALUES ('SERVIDOR', 'comanda', '1')")
        ' The sql column holds two statements joined by '|'. Both are expected to run, setting
        ' zona 7 and adding zone 9.
        Grabar(cn, "INSERT INTO t_consultaComandas (Terminal, tipoAccion, imprimirCocina, sql) VALUES (?, 'comanda', '1', ?)", Terminal, "UPDATE t_familia SET zona=7 WHERE codigo=1|INSERT INTO t_zonas (codigo, nombre) VALUES (9, 'Barra')")
        Grabar(cn, "INSERT INTO t_consultaComandas (Terminal, tipoAccion, imprimirCocina, sql) VALUES ('D2P2', 'comanda', '1', 'INSERT INTO t_zonas (codigo, nombre) VALUES (8, ''Patio'')')")
        Llamar(frm, "ComprobarPedidos")
        Assert.Equal(7L, Leer(cn, "SELECT zona FROM t_familia"))
        Assert.Equal("Barra", Leer(cn, "SELECT nombre FROM t_zonas WHERE codigo=9"))
        ' The applied rows of this terminal must be gone, so a second call cannot run them again.
        Assert.Equal(0L, Leer(cn, "SELECT COUNT(*) FROM t_consultaComandas WHERE Terminal=?", Terminal))
        ' Another terminal's command stays for that terminal, unapplied.
        Assert.Equal(1L, Leer(cn, "SELECT COUNT(*) FROM t_consultaComandas WHERE Terminal='D2P2'"))
        Assert.Equal(0L, Leer(cn, "SELECT COUNT(*) FROM t_zonas WHERE codigo=8"))
        ' A later command of this terminal is applied at the next call.
        Grabar(cn, "INSERT INTO t_consultaComandas (Terminal, tipoAccion, imprimirCocina, sql) VALUES (?, 'comanda', '1', 'INSERT INTO t_zonas (codigo, nombre) VALUES (10, ''Comedor'')')", Terminal)
        Llamar(frm, "ComprobarPedidos")
        Assert.Equal("Comedor", Leer(cn, "SELECT nombre FROM t_zonas WHERE codigo=10"))
    End Sub

    <Fact>
    Public Sub ActualizarDetalleFacturaTempInsertaYLuegoActualiza()
        Dim frm As Form1 = NuevoForm1()
        Grabar(cn, "INSERT INTO t_familia (codigo, zona) VALUES (1, 3)")
        ' The sale line's codigo '1' matches the family row above, whose zona 3 the test expects
        ' in the detail's ZONA.
        Grabar(cn, "INSERT INTO t_linVentasMesas (numVenta, numLinea, codigo, articulo, idArticulo, codbarras, fecha, precioUd, unidades, unidadesPrepara, importe, importeNeto, dto1, dto2, dtoCab, agrupado, terminar, iva) VALUES (5, 1, '1', 'Paella', 8, '843', Now(), 3.5, 1, 0, 3.5, 3.2, 0, 0, 0, false, false, 10)")
        frm.ActualizarDetalleFacturaTemp()
        Assert.Equal("Paella", Leer(cn, "SELECT DESCRIPCION FROM facturasTemp_Detalle WHERE CODVENTA=5 AND CODIGO='1'"))
        Assert.Equal(3L, Leer(cn, "SELECT ZONA FROM facturasTemp_Detalle"))

        ' A second run over the changed line must update the one detail row rather than add
        ' another, carrying importe 7 into PRECIO_CON_IMPUESTO.
        Grabar(cn, "UPDATE t_linVentasMesas SET unidades=2, importe=7")
        frm.ActualizarDetalleFacturaTemp()
        Assert.Equal(1L, Leer(cn, "SELECT COUNT(*) FROM facturasTemp_Detalle"))
        Assert.Equal(7.0, Leer(cn, "SELECT PRECIO_CON_IMPUESTO FROM facturasTemp_Detalle"))
    End Sub

    <Fact>
    Public Sub ActualizarCabeceraFacturaTempInsertaYLuegoActualiza()
        Dim frm As Form1 = NuevoForm1()
        Grabar(cn, "INSERT INTO t_moviVentas_Detalle (numventa, codMesa, codSalon, empleado, total, importe, formaPago, observaciones) VALUES (5, 2, 3, 'Ana', 12.5, 12.5, 1, 'sin sal')")
        ' A sale in the afternoon: the clock is put in a zone where it is now 15 o'clock.
        Dim zona As String = Environment.GetEnvironmentVariable("TZ")
        ' Etc/GMT names carry an inverted sign. At 10 UTC, (10+21) Mod 24 - 12 = -5 gives
        ' Etc/GMT-5, five hours ahead, which is 15:00 local. For hours 0 to 2 the Mod wraps and
        ' still yields 15.
        Environment.SetEnvironmentVariable("TZ", "Etc/GMT" & ((DateTime.UtcNow.Hour + 21) Mod 24 - 12).ToString("+0;-0"))
        ' TimeZoneInfo caches the local zone; clearing the cache makes the new TZ take effect.
        TimeZoneInfo.ClearCachedData()
        Try
            frm.ActualizarCabeceraFacturaTemp()
            Assert.Equal(12.5, Leer(cn, "SELECT IMPORTE FROM facturasTemp_Cabecera WHERE NUMVENTA=5"))
            Assert.Equal("sin sal", Leer(cn, "SELECT OBSERVACIONES FROM facturasTemp_Cabecera"))
            Assert.StartsWith("15:", Leer(cn, "SELECT HORA FROM facturasTemp_Cabecera"))

            Grabar(cn, "UPDATE t_moviVentas_Detalle SET total=20")
            ' HORA is blanked, so the second call has to write it again.
            Grabar(cn, "UPDATE facturasTemp_Cabecera SET HORA=''")
            frm.ActualizarCabeceraFacturaTemp()
            Assert.Equal(1L, Leer(cn, "SELECT COUNT(*) FROM facturasTemp_Cabecera"))
            Assert.Equal(20.0, Leer(cn, "SELECT TOTAL FROM facturasTemp_Cabecera"))
            Assert.StartsWith("15:", Leer(cn, "SELECT HORA FROM facturasTemp_Cabecera"))
        Finally
            ' A Nothing value from the first read removes the variable again, and clearing the
            ' cache restores the real zone for later tests.
            Environment.SetEnvironmentVariable("TZ", zona)
            TimeZoneInfo.ClearCachedData()
        End Try
    End Sub

    <Fact>
    Public Sub ObtenerDatosPedidoImprimeEnCocinaUnaSolaVez()
        Dim frm As Form1 = NuevoForm1()
        CrearVenta()
        ' The print mode of table 2 for this terminal: both comanda flags false and one kitchen.
        Grabar(cn, "INSERT INTO t_modoImpresion (terminal, codigoMesa, comandaIndividual, comandaBolsaIndividual, numeroCocinas) VALUES (?, 2, false, false, 1)", Terminal)
        Dim cocina As String = Impresora("cocina")
        Impresora("cocinaFacturas")
        frm.obtenerDatosPedido()
        Dim comanda As String = File.ReadAllText(cocina)
        Assert.Contains("Terraza - Mesa 4", comanda)
        Assert.Contains("Ana", comanda)
        Assert.Contains("2 Tortilla", comanda)
        ' Sending the order must move env_comanda away from the unsent date.
        Assert.NotEqual(0L, Leer(cn, "SELECT COUNT(*) FROM t_moviVentas WHERE env_comanda<>DateSerial(0,0,0)"))

        frm.obtenerDatosPedido()
        ' Imprimir marks every unit as prepared after printing, so the second call finds nothing
        ' pending and appends nothing.
        Assert.Equal(comanda, File.ReadAllText(cocina))
    End Sub

    <Fact>
    Public Sub ImprimirPreticketImprimeCadaMesaConSuTotal()
        Dim frm As Form1 = NuevoForm1()
        CrearVenta()
        Grabar(cn, "INSERT INTO t_modoImpresion (terminal, codigoMesa) VALUES (?, 2)", Terminal)
        Dim ticket As String = Impresora("cocinaFacturas")
        frm.imprimirPreticket()
        Dim texto As String = File.ReadAllText(ticket)
        Assert.Contains("PRETICKET", texto)
        Assert.Contains("Paella", texto)
        ' 3.5 + 4 = 7.5 is formatted with FormatNumber, so the separator follows the culture.
        ' Escape keeps a '.' literal, and ' +' matches Linea's padding.
        Assert.Matches("TOTAL +" & Text.RegularExpressions.Regex.Escape(FormatNumber(7.5, 2)), texto)
    End Sub

    <Fact>
    Public Sub InstanceDevuelveElMismoFormulario()
        Assert.Same(Form1.Instance(cn, "C:\", "CPU1", "no"), Form1.Instance(cn, "C:\", "CPU1", "no"))
    End Sub

    <Fact>
    Public Sub CalcularTotalSumaPrecioPorUnidadesConLosDecimalesDeLaConfiguracion()
        Dim frm As Form1 = NuevoForm1()
        Grabar(cn, "INSERT INTO t_configfacturas (numdec) VALUES (2)")
        ' For sale 5, 1.25 × 2 + 2.116 × 1 = 4.616, which rounds to 4.62 at numdec 2. Sale 6 must
        ' not count.
        Grabar(cn, "INSERT INTO t_linVentasMesas (numVenta, precioUd, unidades) VALUES (5, 1.25, 2), (5, 2.116, 1), (6, 9, 1)")
        Assert.Equal(4.62, frm.calcularTotal("5"))
    End Sub

    ' The rules the jobs rest on.

    <Fact>
    Public Sub InsertYUpdateTomanParesCampoValorConComaFinal()
        Dim datos As New ConexionNet(cn)
        ' The field string is codigo=value pairs with a trailing comma. The expected name keeps
        ' its inner comma, and the call must return 1.
        Assert.Equal(1, datos.Insert_BD_Local("t_clientes", "codigo=1,nombre=Bar, Casa Pepe,", "", False, ""))
        datos.Insert_BD_Local("t_clientes", "codigo=2,nombre=Otro,", "", False, "")
        Assert.Equal("Bar, Casa Pepe", Leer(cn, "SELECT nombre FROM t_clientes WHERE codigo=1"))

        ' The value has an apostrophe and the where clause is codigo=2. Only that row may change,
        ' as the next two asserts check.
        Assert.Equal(1, datos.Update_BD_Local("t_clientes", "nombre=O'Hara,", "", False, "codigo=2"))
        Assert.Equal("O'Hara", Leer(cn, "SELECT nombre FROM t_clientes WHERE codigo=2"))
        Assert.Equal("Bar, Casa Pepe", Leer(cn, "SELECT nombre FROM t_clientes WHERE codigo=1"))
    End Sub

    <Fact>
    Public Sub DateSerialFuncionaComoEnAccess()
        ' Per the asserts, year 0 reads as 2000 and 35 as 1935. Month 0 is December of the year
        ' before, and day 0 is the last day of the month before, so 0,0,0 becomes 30 November
        ' 1999. Month 14 of 2024 rolls into February 2025.
        Assert.Equal(New DateTime(1999, 11, 30), CDate(Leer(cn, "SELECT DateSerial(0,0,0)")))
        Assert.Equal(New DateTime(1935, 1, 1), CDate(Leer(cn, "SELECT DateSerial(35,1,1)")))
        Assert.Equal(New DateTime(2025, 2, 1), CDate(Leer(cn, "SELECT DateSerial(2024,14,1)")))
        Grabar(cn, "INSERT INTO t_moviVentas (numventa, env_comanda) VALUES (1, DateSerial(0,0,0)), (2, Now())")
        Assert.Equal(1L, Leer(cn, "SELECT numventa FROM t_moviVentas WHERE env_comanda=DateSerial(0,0,0)"))
    End Sub

    <Fact>
    Public Sub LaComandaDeCocinaSeParteSegunElModoDeImpresion()
        CrearVenta()
        Impresora("cocina")
        Dim impresion As New Imprimir(New ConexionNet(cn), carpeta, 2)
        ' A ticket per unit, for each of two kitchens: 3 units give 6 tickets.
        Dim texto As String = impresion.imprimirEnvioCocina(32, "5", 2, False, True, 2, "2", "Mesa 4", "Terraza", "Ana", True)
        ' Every ticket repeats the header with "Venta 5", so counting that text counts the
        ' tickets.
        Assert.Equal(6, Text.RegularExpressions.Regex.Matches(texto, "Venta 5").Count)
        Assert.Contains("REIMPRESION", texto)
        ' The first call marked all units prepared, so nothing is left and the result is empty.
        Assert.Equal("", impresion.imprimirEnvioCocina(32, "5", 2, False, False, 1, "2", "Mesa 4", "Terraza", "Ana", False))

        Grabar(cn, "UPDATE t_linVentasMesas SET unidadesPrepara=0")
        ' With units pending again, comandaIndividual gives one ticket per line: two lines, two
        ' tickets, and no reprint mark.
        texto = impresion.imprimirEnvioCocina(32, "5", 2, True, False, 1, "2", "Mesa 4", "Terraza", "Ana", False)
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(texto, "Venta 5").Count)
        Assert.DoesNotContain("REIMPRESION", texto)
    End Sub

    <Fact>
    Public Sub ElTicketSeAjustaAlAnchoYTerminaConElCorte()
        CrearVenta()
        ' This 41-character name must be cut to fit 24 columns.
        Grabar(cn, "UPDATE t_linVentasMesas SET articulo='Arroz negro con sepia y alioli de la casa' WHERE numLinea=1")
        Dim ticket As String = Path.Combine(carpeta, "ticket.txt")
        ' Call is needed to use a method of a New expression as a statement. An empty puerto sends
        ' the ticket to the file path.
        Call New Imprimir(New ConexionNet(cn), carpeta, 2).ImprimirTicket(ticket, 24, "2", "Mesa", "Salon", "27,105", "", False)
        Dim texto As String = File.ReadAllText(ticket)
        Assert.DoesNotContain("PRETICKET", texto)
        Assert.EndsWith(Chr(27) & Chr(105), texto)
        ' The last two characters, the cut, are dropped before splitting. With "3.50" on the
        ' right, Linea keeps 19 characters of the name, pads to 20 and ends at 24.
        For Each linea As String In texto.Substring(0, texto.Length - 2).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.True(linea.Length <= 24, linea)
        Next
    End Sub

End Class
