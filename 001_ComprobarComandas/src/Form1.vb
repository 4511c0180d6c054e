Option Strict Off
Imports System.IO
Imports DisenoTicket
Imports UtilidadesNet
Imports System.Linq
Imports System.Data.OleDb

''' <summary>
''' Runs as a tiny off-screen form whose timer polls the local Access database for kitchen orders.
''' When an order is found, it replays the SQL stored with it, copies sales lines and headers into
''' the facturasTemp tables, and prints pre-tickets and kitchen tickets. Most queries go through
''' _conexionNet, and rows are matched to this machine by the key _disco &amp; _procesador.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Wraps _conexion and carries nearly every query. The four-argument constructor creates it,
    ''' and Form1_Load creates it again. The parameterless constructor leaves it Nothing until Load
    ''' runs.
    ''' </summary>
    Dim _conexionNet As ConexionNet
    Public Terminal As String
    ''' <summary>
    ''' Although these are Strings, they are passed ByRef to the Integer parameter of
    ''' obtenerImpresora. With Option Strict Off, VB converts the value on the way in and converts
    ''' the result back on the way out.
    ''' </summary>
    Public numCaracteres_ImpTicket As String
    Public numCaracteres_ImpCocina As String
    Public numCaracteres_ImpBarra As String
    ''' <summary>
    ''' obtenerImpresora overwrites secuenciaCorte and puerto on each call, so they always describe
    ''' the printer looked up most recently.
    ''' </summary>
    Public secuenciaCorte As String = ""
    Public puerto As String = ""
    Public impTicket As String = ""
    Public impCocina As String = ""
    Public impBarra As String = ""
    ''' <summary>
    ''' Elapsed time in milliseconds. Timer1_Tick adds 60000 after each poll.
    ''' ActualizarConsultaComandas resets it once it reaches 900000, and ComprobarPedidos resets it
    ''' after handling an order.
    ''' </summary>
    Dim contadorTiempo As Long = 0
    Dim _conexion As OleDbConnection
    Dim _conexionInformes As OleDbConnection
    Dim _Redimensionar As RedimensionarNet
    Dim _colorear As ColorearNet
    Dim _disco As String
    Dim _procesador As String

    Dim anchoForm As Double
    Dim altoForm As Double
    Dim _idiomaTraduccion As String
    Dim _RutaBD As String
    Dim _nombreBD As String

    Dim _traduccion As IdiomasNet
    Dim _auxColorTicket As System.Drawing.Color
    Dim _auxColorFilaV As System.Drawing.Color
    ''' <summary>
    ''' _BDExportada and _esServidor are set only by the four-argument constructor, and only when
    ''' the connection string looks like a server one.
    ''' </summary>
    Dim _BDExportada As String = ""
    Dim _esServidor As Boolean = False

    ''' <summary>
    ''' Backing field for the lazily created single instance returned by Instance.
    ''' </summary>
    Private Shared Form1_Instance As Form1

    ''' <summary>
    ''' _conexionNet and _RutaBD must be set before lanzarPrincipal, because the designer components
    ''' it builds (Timer1 among them) use this state once they run. obtenerNombreBD reads only
    ''' _conexion.DataSource.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
        _conexion = conexion
        _conexionNet = New ConexionNet(_conexion)

        _disco = disco
        _procesador = proc
        _RutaBD = _disco & _procesador

        _nombreBD = obtenerNombreBD()

        lanzarPrincipal()

        ' Case-insensitive substring test. For example, "Provider=...;Data
        ' Source=|DataDirectory|\BaseDatos.accdb" becomes lowercase text that contains
        ' "datadirectory", so the instance is marked as server. `Or` evaluates both Contains
        ' calls.
        If LCase(_conexionNet._conexion.ConnectionString).Contains("datadirectory") Or LCase(_conexionNet._conexion.ConnectionString).Contains("servidor") Then
            _esServidor = True
            _BDExportada = "Servidor"
        End If
    End Sub

    ''' <summary>
    ''' Reads disco and procesador from Configuracion.accdb and builds an unopened connection to
    ''' BaseDatos.accdb in the startup folder. _conexionNet is created later, in Form1_Load.
    ''' </summary>
    Public Sub New()
        ObtenerDisco_Procesador(_disco, _procesador)
        _conexion = New OleDbConnection(obtenerRutaConexionLocal())
        _RutaBD = _disco & _procesador
        lanzarPrincipal()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Moving the form to -10,-10 and shrinking it to 1x1 keeps it practically invisible while
        ' its timer keeps working.
        Me.Top = -10
        Me.Left = -10
        Me.Size = New Size(1, 1)

        _conexionNet = New ConexionNet(_conexion)
    End Sub

    ''' <summary>
    ''' Every call first clears ConsultarComandas on all terminal rows. Timer1_Tick adds 60000 after
    ''' each call, so call k sees (k-1)*60000. The 16th call sees 900000, sets the flag to true for
    ''' all terminals, resets the counter, and skips the order check on that pass.
    ''' </summary>
    Private Sub ActualizarConsultaComandas()
        _conexionNet.GrabacionBD("Update t_terminales set ConsultarComandas=false")
        If contadorTiempo >= 15 * 60000 Then
            _conexionNet.GrabacionBD("Update t_terminales set ConsultarComandas=true")
            contadorTiempo = 0
        Else
            If TieneConexionAInternet() Then
                ComprobarPedidos()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a new connection to |DataDirectory|\BaseDatos.accdb and hands it to the caller, who
    ''' must close it. On failure it shows the exception and returns Nothing.
    ''' </summary>
    Private Function ObtenerConexionLocal(Optional ByVal forzarConexionLocal As Integer = -1) As OleDbConnection
        Dim _AuxConexion As OleDbConnection
        Dim _conexionLocal As String

        ObtenerConexionLocal = Nothing
        _conexionLocal = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=|DataDirectory|\BaseDatos.accdb"
        Try '--- 7-7-2014
            _AuxConexion = New OleDbConnection(_conexionLocal)
            _AuxConexion.Open()
            ObtenerConexionLocal = _AuxConexion
        Catch ex As Exception
            MsgBox(ex.ToString)
            ObtenerConexionLocal = Nothing
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Runs a non-query on a fresh local connection. It returns True only when at least one row is
    ''' affected. Otherwise it returns False: the initial Nothing converts to False. If
    ''' ObtenerConexionLocal returned Nothing, the .State access throws, and the exception is shown
    ''' in a message box.
    ''' </summary>
    Function EjecutarConsulta(consulta As String) As Boolean
        EjecutarConsulta = Nothing
        Dim conexionLocal As OleDbConnection = Nothing
        Try
            conexionLocal = ObtenerConexionLocal()
            If conexionLocal.State = ConnectionState.Open Then
                Dim comando As New OleDbCommand(consulta, conexionLocal)
                If comando.ExecuteNonQuery > 0 Then
                    EjecutarConsulta = True

                End If
                comando.Dispose()
                comando = Nothing
            End If
            ' The connection is closed and set to Nothing on the normal path, so the Finally block
            ' closes it only when an exception interrupted this point.
            conexionLocal.Close()
            conexionLocal = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            If conexionLocal IsNot Nothing Then conexionLocal.Close()
        End Try

    End Function

    ''' <summary>
    ''' Reports a connection only when the network is available and the ping gets a reply within
    ''' 1000 ms. On Error Resume Next turns any ping exception into False.
    ''' </summary>
    Public Function TieneConexionAInternet() As Boolean
        Dim connected As Boolean = False
        On Error Resume Next
        If My.Computer.Network.IsAvailable Then
            If My.Computer.Network.Ping("www.google.com", 1000) Then
                connected = True
            End If
        End If
        On Error GoTo 0
        Return connected
    End Function
    ''' <summary>
    ''' Nests two readers. The outer one reads rows addressed to 'SERVIDOR' through _conexionNet.
    ''' For each, the inner one, on the separate connection con, reads rows for this machine's key
    ''' that have the same tipoAccion and imprimirCocina. It returns False only when an exception
    ''' occurs; when no connection opens, it still returns True.
    ''' </summary>
    Private Function ComprobarPedidos() As Boolean
        '--- Hay que saber cuantas comandas están pendientes  de servir ???
        ComprobarPedidos = True
        Dim con As OleDbConnection = ObtenerConexionLocal()
        If con IsNot Nothing AndAlso con.State = ConnectionState.Open Then
            Dim comando As New OleDbCommand
            Dim consulta As String
            Dim lector As OleDbDataReader = Nothing
            Try
                Dim _reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("Select * from t_consultaComandas where Terminal='SERVIDOR'")
                While _reader.Read()
                    ' IIf evaluates both branches, which is harmless here because the indexer just
                    ' returns DBNull. A null value becomes "", so the matching query then compares
                    ' against an empty string.
                    Dim tipoAccion As String = IIf(IsDBNull(_reader("tipoAccion")), "", _reader("tipoAccion"))
                    Dim imprimirCocina As String = IIf(IsDBNull(_reader("imprimirCocina")), "", _reader("imprimirCocina"))
                    consulta = "Select * from t_consultaComandas where tipoAccion='" & tipoAccion & "' and imprimirCocina='" & imprimirCocina & "' and Terminal='" & _disco & _procesador & "'"
                    comando = New OleDbCommand(consulta, con)
                    lector = comando.ExecuteReader
                    While lector.Read
                        Dim sqls As String = ""

                        If Not IsDBNull(lector("sql")) Then
                            sqls = CStr(lector("sql"))
                            ' Values of length 0 or 1 are ignored. Otherwise the text is split on
                            ' "|" and each piece runs as its own statement; for example, "UPDATE a
                            ' SET x=1|DELETE FROM b" runs two statements.
                            If sqls.Length > 1 Then
                                Dim itemsSql() As String = sqls.Split("|")
                                For Each iSql In itemsSql
                                    _conexionNet.GrabacionBD(iSql)
                                Next
                                ' Deletes every row with this tipoAccion, imprimirCocina and
                                ' terminal key, not only the one being read. The sync and print
                                ' steps after it run once per processed row.
                                EjecutarConsulta("Delete from t_consultaComandas where tipoAccion='" & tipoAccion & "' and imprimirCocina='" & imprimirCocina & "' and Terminal='" & _disco & _procesador & "'")
                                ActualizarDetalleFacturaTemp()
                                ActualizarCabeceraFacturaTemp()
                                obtenerDatosPedido()
                                imprimirPreticket()
                                ' Handling an order restarts the 15-minute countdown in
                                ' ActualizarConsultaComandas.
                                contadorTiempo = 0
                            End If
                        End If

                    End While
                    lector.Close()
                End While
                _reader.Close()
            Catch ex As Exception
                ComprobarPedidos = False
            Finally
                If lector IsNot Nothing Then lector.Close()
                ' comando is created before the Try, so it is never Nothing here. con is closed on
                ' every path, including after an exception.
                comando.Dispose()
                con.Close()
            End Try
        End If

    End Function
    ''' <summary>
    ''' Takes Terminal from the t_terminales row for this machine's key, using "SERVIDOR" when the
    ''' column is null. When no row exists, Terminal keeps its previous value.
    ''' </summary>
    Sub ObtenerTerminal()
        Dim consulta As String = "Select * from t_terminales where terminal='" & _disco & _procesador & "'"
        Dim _reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader(consulta)
        If _reader.Read() Then
            Terminal = IIf(IsDBNull(_reader("TERMINAL")), "SERVIDOR", _reader("TERMINAL"))
        End If
        _reader.Close()
    End Sub
    ''' <summary>
    ''' Returns DEVICE from the first t_impresora row whose Tipo matches, or "" when there is none.
    ''' As side effects it sets numCaracteres (35 when null), secuenciaCorte and puerto. When no row
    ''' exists, those three keep their earlier values.
    ''' </summary>
    Public Function obtenerImpresora(Tipo As String, ByRef numCaracteres As Integer) As String
        Dim consulta As String = "Select * from t_impresora where Tipo='" & Tipo & "'"
        Dim _reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader(consulta)
        obtenerImpresora = ""
        If _reader.Read() Then
            obtenerImpresora = _reader("DEVICE")
            numCaracteres = IIf(IsDBNull(_reader("CARACTERES")), 35, _reader("CARACTERES"))
            secuenciaCorte = IIf(IsDBNull(_reader("SECUENCIA_CORTE")), "", _reader("SECUENCIA_CORTE"))
            puerto = IIf(IsDBNull(_reader("Port")), "", _reader("Port"))
        End If
        _reader.Close()
    End Function
    ''' <summary>
    ''' Uses the "cocinaFacturas" printer. For each t_modoImpresion row of this machine's key, it
    ''' prints a ticket for codigoMesa, passing the literal texts "mesa" and "salon". It then
    ''' inserts that codigoMesa into the sql column of t_ConsultaComandas.
    ''' </summary>
    Sub imprimirPreticket()
        ObtenerTerminal()
        Dim impresora As String = obtenerImpresora("cocinaFacturas", numCaracteres_ImpTicket)

        Dim numDecimales As Integer = obtenerNumdecimales()

        Dim _reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("Select * from t_modoImpresion" & " where terminal='" & _disco & _procesador & "'")
        While _reader.Read()
            Dim impresion As New Imprimir(_conexionNet, _RutaBD, numDecimales)
            impresion.ImprimirTicket(impresora, numCaracteres_ImpTicket, _reader("codigoMesa"), "mesa", "salon", secuenciaCorte, puerto, True)
            _conexionNet.GrabacionBD("insert into t_ConsultaComandas (sql) VALUES " & "('" & _reader("codigoMesa") & "')")
        End While
        _reader.Close()
    End Sub
    ''' <summary>
    ''' Selects t_modoImpresion rows by Terminal, not by the machine key used in imprimirPreticket.
    ''' It prints only for rows where both comandaIndividual and comandaBolsaIndividual are
    ''' non-null. The String numDecimales is converted implicitly where numbers are expected.
    ''' </summary>
    Sub ImprimirPedido(numVenta As String, numDecimales As String, codMesa As String, nomMesa As String, nomSalon As String, nomEmpleado As String)
        ObtenerTerminal()
        Dim impresora As String = obtenerImpresora("cocinaFacturas", numCaracteres_ImpTicket)

        Dim _reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("Select * from t_modoImpresion where terminal='" & Terminal & "'")
        While _reader.Read()
            If Not IsDBNull(_reader("comandaIndividual")) And Not IsDBNull(_reader("comandaBolsaIndividual")) Then
                Dim impresion As New Imprimir(_conexionNet, _RutaBD, numDecimales)
                impresion.imprimirEnvioCocina(numCaracteres_ImpTicket, numVenta, numDecimales, _reader("comandaIndividual"), _reader("comandaBolsaIndividual"), _reader("numeroCocinas"), codMesa, nomMesa, nomSalon, nomEmpleado, False)
            End If
        End While
        _reader.Close()

    End Sub
    ''' <summary>
    ''' Takes open sales whose env_comanda still equals DateSerial(0,0,0), resolves their table and
    ''' room names, and prints a kitchen order when units are pending. env_comanda is then stamped
    ''' with Now() whether or not anything printed, so each sale is picked up once.
    ''' </summary>
    Sub obtenerDatosPedido()
        Dim numDecimales As Integer = obtenerNumdecimales()
        Dim _reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("Select * from t_moviVentas where env_comanda=DateSerial(0,0,0) and Terminar=false")
        While _reader.Read()
            Dim numVenta As String = _reader("numventa")
            Dim codMesa As String = _reader("codMesa")
            ' codMesa is a String passed to a Long parameter, so it is converted implicitly; a
            ' non-numeric code throws here.
            Dim nomMesa As String = ObtenerNumMesaXCodigo(codMesa)
            Dim nomSalon As String = ObtenerNomSalonXCodigo(_reader("codSalon"))
            Dim nomEmpleado As String = _reader("empleado")
            If HayPendientes(numVenta) Then
                ImprimirPedido(numVenta, numDecimales, codMesa, nomMesa, nomSalon, nomEmpleado)

            End If
            _conexionNet.GrabacionBD("Update t_moviVentas Set env_comanda=Now() where numVenta=" & _reader("numventa"))
        End While
        _reader.Close()
    End Sub
    ''' <summary>
    ''' Prefixes the mesa column with "Mesa ". For example, mesa "12" gives "Mesa 12". A missing row
    ''' or a null value yields just "Mesa ".
    ''' </summary>
    Public Function ObtenerNumMesaXCodigo(codigo As Long) As String
        Dim _reader As DataTableReader
        Dim nombreMesa As String = "Mesa "
        _reader = _conexionNet.ConsultaBD_DataTableReader("Select * from t_mesas_p_restaurante where codigo=" & codigo)
        If _reader.Read() Then
            If Not IsDBNull(_reader("mesa")) Then
                nombreMesa = nombreMesa & _reader("mesa")
            End If
        End If
        Return nombreMesa
    End Function
    ''' <summary>
    ''' Returns "Salón " when nothing is found. Otherwise it returns the bare nombre with no prefix,
    ''' unlike ObtenerNumMesaXCodigo.
    ''' </summary>
    Public Function ObtenerNomSalonXCodigo(codigo As Long) As String
        ObtenerNomSalonXCodigo = "Salón "
        Dim _reader As DataTableReader
        _reader = _conexionNet.ConsultaBD_DataTableReader("Select * from t_salones_p_restaurante where codigo=" & codigo)
        If _reader.Read() Then
            If Not IsDBNull(_reader("nombre")) Then
                ObtenerNomSalonXCodigo = _reader("nombre")
            End If
        End If
    End Function

    ''' <summary>
    ''' Joins each sales line with its movement row on numVenta and numLinea. It then updates or
    ''' inserts facturasTemp_Detalle, keyed by CODVENTA plus codigo, and stamps the line's
    ''' envcomanda so it is marked as sent.
    ''' </summary>
    Public Sub ActualizarDetalleFacturaTemp()
        Dim reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("Select * from t_linVentasMesas LEFT JOIN t_moviVentas on((t_linVentasMesas.numVenta=t_moviVentas.numventa) and (t_linVentasMesas.numLinea=t_moviVentas.numLinea))")
        Dim reader2 As DataTableReader
        While reader.Read
            reader2 = _conexionNet.ConsultaBD_DataTableReader("Select * from facturasTemp_Detalle where CODVENTA=" & reader("numVenta") & " and codigo='" & reader("codigo") & "'")
            If reader2.Read Then
                '--- Hacemos update
                Dim nset As String = "precioUd=" & IIf(IsDBNull(reader("precioUd")), 0, reader("precioUd")) & ","
                nset = nset & "UNIDADES_CAJAS=" & IIf(IsDBNull(reader("unidades")), 0, reader("unidades")) & ","
                nset = nset & "PRECIO_CON_IMPUESTO=" & IIf(IsDBNull(reader("importe")), 0, reader("importe")) & ","
                _conexionNet.Update_BD_Local("facturasTemp_Detalle", nset, "", False, "CODVENTA=" & reader("numVenta") & " and codigo='" & reader("codigo") & "'")
                _conexionNet.GrabacionBD("Update t_linVentasMesas Set envcomanda=Now() where numVenta=" & reader("numVenta") & " and codigo='" & reader("codigo") & "'")
            Else
                ' The insert list uses the same "column=value," format as the update but has no
                ' null defaults. ZONA comes from the article's family.
                Dim _vinsert As String = ""
                _vinsert = "CODIGO=" & reader("codigo") & ","
                _vinsert = _vinsert & "DESCRIPCION=" & reader("articulo") & ","
                _vinsert = _vinsert & "PRECIO=" & reader("precioUd") & ","
                _vinsert = _vinsert & "CODVENTA=" & reader("numVenta") & ","
                _vinsert = _vinsert & "ID_ARTICULO=" & reader("idArticulo") & ","
                _vinsert = _vinsert & "CODBARRAS=" & reader("codbarras") & ","
                _vinsert = _vinsert & "UNIDADES_CAJAS=" & reader("unidades") & ","
                _vinsert = _vinsert & "FECHA=" & reader("fecha") & ","
                _vinsert = _vinsert & "PRECIO_CON_IMPUESTO=" & reader("importe") & ","
                _vinsert = _vinsert & "IMPORTENETO=" & reader("importeNeto") & ","
                _vinsert = _vinsert & "PORDTO1=" & reader("dto1") & ","
                _vinsert = _vinsert & "PORDTO2=" & reader("dto2") & ","
                _vinsert = _vinsert & "DTOCABPOR=" & reader("dtoCab") & ","
                _vinsert = _vinsert & "ARTICULO_AGRUPADO=" & reader("agrupado") & ","
                _vinsert = _vinsert & "TERMINAR=" & reader("terminar") & ","
                _vinsert = _vinsert & "IMPUESTO=" & reader("iva") & ","
                _vinsert = _vinsert & "ZONA=" & obtenerZonaXcodigo(reader("codigo")) & ","
                _conexionNet.Insert_BD_Local("facturasTemp_Detalle", _vinsert, "", False, "")
                _conexionNet.GrabacionBD("Update t_linVentasMesas Set envcomanda=Now() where numVenta=" & reader("numVenta") & " and codigo='" & reader("codigo") & "'")
            End If
            reader2.Close()
        End While
        reader.Close()
    End Sub
    ''' <summary>
    ''' Compares codigo unquoted, so cod must be numeric text. A null zona gives 4. With no matching
    ''' row the function is never assigned and returns the Integer default, 0.
    ''' </summary>
    Public Function obtenerZonaXcodigo(cod As String) As Integer
        Dim consulta As String = "Select * from t_familia where codigo=" & cod
        Dim _reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader(consulta)
        If _reader.Read() Then
            obtenerZonaXcodigo = IIf(IsDBNull(_reader("zona")), 4, _reader("zona"))
        End If
    End Function
    ''' <summary>
    ''' Sums precioUd*unidades over the sale's lines, treating nulls as 0. FormatNumber then rounds
    ''' to obtenerNumdecimales digits, and the text is converted back to Double. For example, 2.5×3
    ''' + 1.333×1 = 8.833, which becomes "8.83" and then 8.83 with 2 decimals.
    ''' </summary>
    Public Function calcularTotal(numero As String) As Double
        calcularTotal = 0
        Dim _reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("Select * from t_linVentasMesas where numVenta=" & numero)
        While _reader.Read
            Dim res As Double = IIf(IsDBNull(_reader("precioUd")), 0, _reader("precioUd")) * IIf(IsDBNull(_reader("unidades")), 0, _reader("unidades"))
            calcularTotal = calcularTotal + res
        End While
        _reader.Close()
        calcularTotal = FormatNumber(calcularTotal, obtenerNumdecimales, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

    End Function

    ''' <summary>
    ''' Upserts one facturasTemp_Cabecera row per t_moviVentas_Detalle row, keyed by numVenta, then
    ''' stamps envcomanda. The update refreshes totals, date, time and flags. The insert builds a
    ''' full header with fixed values: TIPOVENTA=1, CODCLIENTE=0, and unpaid/unprinted.
    ''' </summary>
    Public Sub ActualizarCabeceraFacturaTemp()
        Dim reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("Select * from t_moviVentas_Detalle")
        Dim reader2 As DataTableReader
        While reader.Read
            reader2 = _conexionNet.ConsultaBD_DataTableReader("Select * from facturasTemp_Cabecera where numVenta=" & reader("numventa"))
            If reader2.Read Then


                '--- Hacemos update
                Dim nset As String = "TOTAL=" & reader("total") & ","
                nset = nset & "PRECIO_CON_IMPUESTO=" & reader("importe") & ","
                ' Date and time come from the clock at sync time, not from the sale. The date uses
                ' the culture's short format, and HORA is 24-hour, such as "14:05".
                nset = nset & "FECHA=" & Date.Now.ToShortDateString & ","
                nset = nset & "HORA=" & Format(Date.Now, "HH:mm") & ","
                nset &= "TIPODEVOLUCION=0,"
                nset &= "TERMINAR=0,"
                nset = nset & "CodigoArticulo_Regalo=" & IIf(IsDBNull(reader("REGALO")), "", reader("REGALO")) & ","

                _conexionNet.Update_BD_Local("facturasTemp_Cabecera", nset, "", False, "NUMVENTA=" & reader("numventa"))
                _conexionNet.GrabacionBD("Update t_moviVentas_Detalle Set envcomanda=Now() where numVenta=" & reader("numventa"))
            Else
                '--- No existe
                '--- Hacemos insert
                Dim strinsert As String = "NUMVENTA=" & reader("numventa") & ","
                strinsert = strinsert & "FECHA_ALTA=" & Date.Now.ToShortDateString & ","
                strinsert &= "TIPOVENTA=1,"
                strinsert = strinsert & "CODMESA=" & reader("codMesa") & ","
                strinsert &= "CODCLIENTE=0,"
                strinsert = strinsert & "EMPLEADO=" & reader("empleado") & ","
                strinsert = strinsert & "CODSALON=" & reader("codSalon") & ","
                strinsert = strinsert & "IMPORTE=" & reader("total") & ","
                strinsert &= "PAGADO=0,"
                strinsert &= "IMPRESO=0,"
                strinsert = strinsert & "HORA=" & Format(Date.Now, "HH:mm") & ","
                strinsert = strinsert & "FORMAPAGO=" & reader("formaPago") & ","
                strinsert = strinsert & "OBSERVACIONES=" & reader("observaciones") & ","
                ' Terminal holds whatever the last ObtenerTerminal call set. Inside
                ' ComprobarPedidos, that call happens later, in imprimirPreticket, so this insert
                ' sees the value from an earlier pass. On the first pass it is Nothing, which
                ' concatenates as "".
                strinsert = strinsert & "TERMINAL=" & Terminal & ","
                strinsert &= "ANULADA=0,"
                strinsert &= "DEVOLUCION=0,"
                strinsert &= "TERMINAR=0,"
                strinsert = strinsert & "CODIGOARTICULO_REGALO=" & IIf(IsDBNull(reader("REGALO")), "", reader("REGALO")) & ","

                _conexionNet.Insert_BD_Local("facturasTemp_Cabecera", strinsert, "", False, "")
                _conexionNet.GrabacionBD("Update t_moviVentas_Detalle Set envcomanda=Now() where numVenta=" & reader("numventa"))
            End If
            reader2.Close()
        End While

        reader.Close()
    End Sub
    ''' <summary>
    ''' Stops at the first line where unidadesPrepara differs from unidades. For example, unidades 3
    ''' and unidadesPrepara 2 give 2-3 = -1 ≠ 0, so the result is True. With no lines it returns
    ''' False.
    ''' </summary>
    Public Function HayPendientes(numVenta As String) As Boolean
        HayPendientes = False
        Dim _reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("Select * from t_linVentasMesas where numVenta=" & numVenta)
        While _reader.Read()
            HayPendientes = (_reader("unidadesPrepara") - _reader("unidades") <> 0)
            If HayPendientes Then Exit While
        End While
        _reader.Close()
    End Function
    ''' <summary>
    ''' Returns 2 when t_configfacturas has no rows, but 0 when the first row's numdec is null.
    ''' </summary>
    Public Function obtenerNumdecimales() As Integer
        obtenerNumdecimales = 2
        Dim _reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("Select * from t_configfacturas")
        If _reader.Read Then
            obtenerNumdecimales = IIf(IsDBNull(_reader("numdec")), 0, _reader("numdec"))
        End If
        _reader.Close()
    End Function

    ''' <summary>
    ''' When bDCentral has any row, the tick does nothing and the counter does not advance.
    ''' Otherwise it polls and counts the tick as 60000 ms toward the 15-minute reset.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim _reader As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("Select * from bDCentral")
        If _reader.Read Then

        Else
            ActualizarConsultaComandas()
            contadorTiempo = contadorTiempo + 60000
        End If
    End Sub
    ''' <summary>
    ''' The first call builds the form from its arguments. Later calls ignore the arguments and only
    ''' activate the existing instance.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As Form1
        Get
            If Form1_Instance Is Nothing Then
                Form1_Instance = New Form1(conexion, disco, proc, idiomaTrad)
            Else
                Form1_Instance.Activate()
            End If
            Return Form1_Instance
        End Get
    End Property
    ''' <summary>
    ''' Resolves BaseDatos.accdb from the startup folder, whereas ObtenerConexionLocal uses
    ''' |DataDirectory|.
    ''' </summary>
    Private Function obtenerRutaConexionLocal() As String
        Return "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\BaseDatos.accdb"
    End Function
    ''' <summary>
    ''' Both constructors call this, so the designer controls, including Timer1, exist before the
    ''' form is shown.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Translation is skipped only when the value is exactly "no". A Nothing value compares as ""
    ''' in VB, so translation still runs.
    ''' </summary>
    Private Sub TraducirPantalla()
        If _idiomaTraduccion <> "no" Then
            _traduccion = New IdiomasNet
            _traduccion.TraducirFormulario(_conexion, Me)
        End If
    End Sub
    ''' <summary>
    ''' Only builds the Informes.accdb connection; the caller has to open it.
    ''' </summary>
    Public Sub AbroConexionInformes()
        Dim cliente As String
        cliente = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\Informes.accdb"
        _conexionInformes = New OleDbConnection(cliente)
    End Sub
    ''' <summary>
    ''' Replaces _conexion with the chosen file and swallows open errors. _conexionNet still wraps
    ''' the previous connection, so existing queries keep using the old database.
    ''' </summary>
    Private Sub MenuAbrirConexion()
        Dim fd As OpenFileDialog = New OpenFileDialog()

        fd.Title = "Abrir Archivos de Nuestro Sistema"
        fd.InitialDirectory = "C:\"
        fd.Filter = "All files (*.*)|*.*|All files (*.*)|*.*"
        fd.FilterIndex = 2
        fd.RestoreDirectory = True

        If fd.ShowDialog() = DialogResult.OK Then

            Try

                Dim rutaconexion As String = fd.FileName
                If rutaconexion.Length > 0 Then
                    Dim cliente As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & rutaconexion
                    _conexion = New OleDbConnection(cliente)
                    Try '--- 7-7-2014
                        _conexion.Open()
                    Catch ex As Exception

                    End Try

                End If

            Catch Ex As Exception

                MessageBox.Show("No se puede leer el archivo desde el disco duro. Error original :" & Ex.Message)

            End Try

        Else

        End If

    End Sub

    ''' <summary>
    ''' Takes the file name up to its first dot and uppercases it. For example,
    ''' "C:\datos\BaseDatos.accdb" gives "BASEDATOS", and "mi.base.accdb" gives "MI".
    ''' </summary>
    Function obtenerNombreBD() As String
        Dim nombre As String = ""
        nombre = Split(Path.GetFileName(_conexion.DataSource), ".")(0)
        Return UCase(nombre)
    End Function
    ''' <summary>
    ''' Reads the first t_bd_backup row of Configuracion.accdb. Both outputs stay "" when there is
    ''' no row or an error occurs. Joined together they form the machine key used in WHERE clauses
    ''' and in _RutaBD.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""

        Dim conexionLectura As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\Configuracion.accdb"
        Dim cnLectura As New OleDbConnection(conexionLectura)
        Try
            cnLectura.Open()
            Dim conexionConf As New ConexionNet(cnLectura)

            Dim _reader As DataTableReader = conexionConf.ConsultaBD_DataTableReader("SELECT * FROM t_bd_backup")
            If _reader.Read Then
                disco = _reader("disco")
                procesador = _reader("procesador")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cnLectura.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Records the size before the user drags, so ResizeEnd can scale from it.
    ''' </summary>
    Private Sub Form1_ResizeBegin(sender As Object, e As EventArgs) Handles MyBase.ResizeBegin
        anchoForm = Me.Width
        altoForm = Me.Height
    End Sub

    ''' <summary>
    ''' Restores the old size before calling CambiarTamaño, so the scaling starts from the old
    ''' dimensions and receives both old and new ones. It then records the resulting size for the
    ''' next resize.
    ''' </summary>
    Private Sub Form1_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        Dim anchoActual As Double
        Dim altoActual As Double
        anchoActual = Me.Width
        altoActual = Me.Height
        Me.Width = anchoForm
        Me.Height = altoForm
        _Redimensionar.CambiarTamaño(Me, anchoForm, altoForm, anchoActual, altoActual, True)
        anchoForm = Me.Width
        altoForm = Me.Height
    End Sub

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

    End Sub
End Class
