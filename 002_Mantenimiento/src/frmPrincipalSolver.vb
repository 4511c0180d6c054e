' Main maintenance menu: it gathers a connection, drive and processor values, a language and a
' database name, then opens single-instance maintenance screens that all receive those same
' values. Either constructor fills the fields and ends by calling lanzarPrincipal, which builds,
' colours and resizes the form. The Load handler then rewraps the connection and shows or hides
' buttons by the database name. The shared _instancia field makes Instance return the same menu
' until FormClosing or the exit button clears it. One button restarts an external executable from
' the application folder.
Imports System.Reflection

Public Class frmPrincipalSolver

    ''' <summary>
    ''' Connection passed to every child screen and read by obtenerNombreBD; the parameterless
    ''' constructor takes it from the ConexionNet returned by AbrirConexion.
    ''' </summary>
    Dim conex As OleDb.OleDbConnection
    Dim conexInf As OleDb.OleDbConnection

    Dim RedimensionarFormulario As UtilidadesNet.RedimensionarNet
    Dim ColorearForm As UtilidadesNet.ColorearNet

    ''' <summary>
    ''' disco and proc are passed unchanged to the colouring and resizing helpers and to every child
    ''' form; the parameterless constructor reads them from the CONEXION table.
    ''' </summary>
    Dim disco As String
    Dim proc As String

    ''' <summary>
    ''' Filled by ObtenerDimensiones, then overwritten in lanzarPrincipal with the size the form has
    ''' after resizing.
    ''' </summary>
    Dim anchoDefecto As Double
    Dim altoDefecto As Double

    '1. idiomaTrad: Recoge el idioma del tpv
    '2. idiomaForm: Coge el idioma del equipo
    Dim idiomaTrad As String
    ''' <summary>
    ''' Holds disco followed directly by proc, with no separator.
    ''' </summary>
    Dim idiomaForm As String
    ''' <summary>
    ''' Uppercased name from obtenerNombreBD; RestriccionesXPrograma and ObtenerNombrePrograma
    ''' compare against it, so those comparisons must use uppercase text.
    ''' </summary>
    Dim BaseDatos As String

    Dim Traducir As UtilidadesNet.IdiomasNet

    'Color del formulario y de la letra
    Dim ColorForm As Color
    Dim ColorLetra As Color

    ''' <summary>
    ''' Shared by the class: set by Instance and cleared on closing or exit, so the next Instance
    ''' call builds a new form.
    ''' </summary>
    Private Shared _instancia As frmPrincipalSolver

    '---------------------------------------------------------------------------------------------------
    'Recuperamos el control de la conexion a la base de datos para poder utilizar todos los metodos
    'que incluye, ya que al recuperar la conexion solo el DataTableReader
    Dim c_Conec As UtilidadesNet.ConexionNet
    '---------------------------------------------------------------------------------------------------

    'Constructor
    Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        ' The connection is stored first because the ConexionNet, colouring and resizing objects
        ' are all built from it.
        conex = conexion

        c_Conec = New UtilidadesNet.ConexionNet(Me.conex)

        Me.disco = disco
        Me.proc = proc

        ColorearForm = New UtilidadesNet.ColorearNet(Me.conex, disco, proc, [Assembly].GetExecutingAssembly.GetName.Name + "." + Me.GetType.ToString)

        RedimensionarFormulario = New UtilidadesNet.RedimensionarNet(Me.conex, disco, proc)

        Me.idiomaTrad = idiomaTrad

        'Recogemos la configuración del idioma en el equipo
        idiomaForm = disco + proc

        'Realizamos una conexión con la base de datos de mantenimientos para obtener el campo BASEDATOS de la tabla
        'CONFIGURACION
        AbroConexionInformes()
        ' obtenerNombreBD reads conex, which was assigned above, so this has to run after that
        ' assignment.
        BaseDatos = obtenerNombreBD()

        ' Must come last: lanzarPrincipal uses ColorearForm and RedimensionarFormulario, which are
        ' created above.
        Call lanzarPrincipal()
    End Sub

    'Sobrecargamos el constructor por si esta pantalla se llama desde algun proceso de pedidos
    Sub New()
        ' Drive and processor are read from the local configuration database before anything else,
        ' because the colouring and resizing helpers need them.
        Call ObtenerDisco_Procesador(disco, proc)

        'Abrimos el objeto conexion para ver si está cerrada o abierta
        '------------------------------------------------------------------------------------
        c_Conec = UtilidadesNet.ConexionNet.AbrirConexion()
        conex = c_Conec._conexion
        '------------------------------------------------------------------------------------

        'Inicializamos el objeto redimensionarFormulario
        Me.RedimensionarFormulario = New UtilidadesNet.RedimensionarNet(Me.conex, disco, proc)
        'Inicializamos el objeto colorearFormulario
        Me.ColorearForm = New UtilidadesNet.ColorearNet(Me.conex, disco, proc, [Assembly].GetExecutingAssembly.GetName.Name + "." + Me.GetType.ToString)

        'Recogemos la configuración del idioma en el equipo
        Me.idiomaForm = disco + proc

        'Realizamos una conexión con la base de datos de mantenimientos para obtener el campo BASEDATOS de la tabla
        'CONFIGURACION
        AbroConexionInformes()
        Me.BaseDatos = obtenerNombreBD()

        ' Spanish is the default and stays unless CONFIGURACION has a row with idordenador
        ' 'ninguno' and a non-null Idioma; only the first row read is used.
        Me.idiomaTrad = "Español"

        With c_Conec
            Dim DTReader As DataTableReader = .ConsultaBD_DataTableReader("SELECT Idioma FROM CONFIGURACION WHERE idordenador = 'ninguno'")
            If DTReader.Read Then
                Me.idiomaTrad = IIf(IsDBNull(DTReader.Item(0)), "Español", DTReader.Item(0))
            End If
        End With

        Call lanzarPrincipal()
    End Sub

    'Conjunto de signes per veure si está obert el formulari o no
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmPrincipalSolver
        Get
            'Si form on no está, el carreguem
            If _instancia Is Nothing Then
                ' The first call builds the form through the four-argument constructor; later
                ' calls ignore their arguments and only bring the existing form to the front.
                _instancia = New frmPrincipalSolver(conexion, disco, proc, idiomaTrad)
            Else
                'Si estava carregat i estava amagat, el mostrem
                _instancia.Activate()
            End If

            'Retornem la referència al formulari
            Return _instancia
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent is called here because both custom constructors end here; controls exist
    ''' only after this call, so the Load handler depends on it.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()

        'Coloreamos el formulario
        ColorearForm.ColorearFormulario(Me)

        'Obtenemos las dimensiones originales del formulario por defecto
        RedimensionarFormulario.ObtenerDimensiones(Me.anchoDefecto, Me.altoDefecto)

        'Redimensionamos el formulario
        RedimensionarFormulario.CambiarTamaño(Me, Me.Width, Me.Height, Me.anchoDefecto, Me.altoDefecto, True)
        ' After CambiarTamaño the current size replaces the values ObtenerDimensiones returned, so
        ' later code sees the resized size as the default.
        Me.anchoDefecto = Me.Width
        Me.altoDefecto = Me.Height

        'Obtenemos el color del formulario de la clase colorear (solo la primera vez)
        'dato necesario para el cuadro de mensaje
        ColorLetra = ColorearForm.Obtenercolorletra
    End Sub

    Private Sub TraducirFormulario()
        ' Translation runs only when the language is not exactly "Español"; any other text,
        ' including a different spelling, triggers it.
        If Me.idiomaTrad <> "Español" Then
            Traducir = New UtilidadesNet.IdiomasNet()
            Traducir.TraducirFormulario(Me.conex, Me)
        End If
    End Sub

    ''' <summary>
    ''' Builds conexInf for a fixed report database path; the connection object is created but not
    ''' opened.
    ''' </summary>
    Public Sub AbroConexionInformes()
        Dim strConex As String

        strConex = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + "C:\GestionalSolverTPV\actualizar.mdb"

        conexInf = New OleDb.OleDbConnection(strConex)
    End Sub

    ''' <summary>
    ''' Lets the user pick a database file and replaces conex with a Jet connection to it. An error
    ''' from Open is swallowed by the inner Try; any other error shows a message. FilterIndex 2
    ''' preselects the second filter entry.
    ''' </summary>
    Private Sub AbrirBaseDatos()
        Dim nombreCompleto As String
        Dim openFD As New OpenFileDialog

        openFD.Title = "Elsalio Mantenimientos"
        openFD.InitialDirectory = "c:\"
        openFD.Filter = "Archivos de Base Datos (*.mdb)|*.mdb|MS Access (*.MDB)|*.MDB|SQL-Server|*.mdf|Todos los archivos (*.*)|*.*"
        openFD.FilterIndex = 2
        openFD.RestoreDirectory = True

        If openFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim coneccion As String

            Try
                nombreCompleto = openFD.FileName
                If nombreCompleto.Length > 0 Then
                    coneccion = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + nombreCompleto

                    conex = New OleDb.OleDbConnection(coneccion)

                    Try
                        conex.Open()
                    Catch ex As Exception
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show("No se puede abrir Base de Datos" + ex.Message)
            End Try
        Else

        End If
    End Sub

    ''' <summary>
    ''' Takes the data source file name up to its first dot and uppercases it. For example, a data
    ''' source ending in bd_promociones.mdb gives "BD_PROMOCIONES", which RestriccionesXPrograma
    ''' then matches. A name such as a.b.mdb gives "A".
    ''' </summary>
    Function obtenerNombreBD() As String
        Dim strBD As String = ""

        strBD = Split(System.IO.Path.GetFileName(conex.DataSource), ".")(0)
        ' For SQL Server style connection strings the Database property replaces the file-based
        ' name.
        If LCase(conex.ConnectionString).Contains("sql server") Or LCase(conex.ConnectionString).Contains("mssql") Then
            strBD = conex.Database
        End If

        Return UCase(strBD)
    End Function

    ''' <summary>
    ''' The local conex and c_Conec here shadow the fields, so the form's own connection is
    ''' untouched. If CONEXION has no rows, both outputs stay empty strings.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        Dim conex As OleDb.OleDbConnection
        Dim c_Conec As UtilidadesNet.ConexionNet
        Dim DTReader As DataTableReader
        Dim cadena As String

        disco = ""
        procesador = ""

        cadena = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\actualizar.mdb"
        conex = New OleDb.OleDbConnection(cadena)
        ' The Open call is outside the Try, so if it fails there is nothing to close and the
        ' exception reaches the caller.
        conex.Open()   'Abrimos conexion 
        Try
            c_Conec = New UtilidadesNet.ConexionNet(conex)
            DTReader = c_Conec.ConsultaBD_DataTableReader("SELECT * FROM CONEXION")
            If DTReader.Read Then
                disco = DTReader("RUTA")
                procesador = DTReader("PROCESADOR")
            End If
        Finally
            ' Runs even if the query or a column read throws, so the local connection is never
            ' left open.
            conex.Close()   'Cerramos la conexion
        End Try
    End Sub

    ''' <summary>
    ''' Rewraps conex in a new ConexionNet. In the parameterless path this replaces the object
    ''' returned by AbrirConexion with a new one around the same connection.
    ''' </summary>
    Private Sub frmPrincipalSolver_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Abrimos el objeto conexion para ver si está cerrada o abierta
        '------------------------------------------------------------------------------------
        Me.c_Conec = New UtilidadesNet.ConexionNet(Me.conex)
        '------------------------------------------------------------------------------------

        PantallaInicial()
    End Sub

    Sub PantallaInicial()
        RestriccionesXPrograma()
    End Sub

    'Devuelve el nombre asociado a la base de datos actual
    Friend Function ObtenerNombrePrograma() As String
        ' Maps the six known database names to program names; any other name is returned
        ' unchanged, e.g. "BASEDATOS_3" becomes "PROGRAMA_3" while "VENTAS" stays "VENTAS".
        Dim nombre As String = BaseDatos

        Select Case nombre
            Case "BASEDATOS_1"
                nombre = "PROGRAMA_1"
            Case "BASEDATOS_2"
                nombre = "PROGRAMA_2"
            Case "BASEDATOS_3"
                nombre = "PROGRAMA_3"
            Case "BASEDATOS_4"
                nombre = "PROGRAMA_4"
            Case "BASEDATOS_5"
                nombre = "PROGRAMA_5"
            Case "BASEDATOS_6"
                nombre = "PROGRAMA_6"
        End Select

        Return nombre
    End Function

    ''' <summary>
    ''' Uses a substring test on BaseDatos, so a name such as "BD_PROMOCIONES_2" also shows the
    ''' promotion button and label. Nothing here hides them.
    ''' </summary>
    Private Sub RestriccionesXPrograma()
        'Aqui dentro ponemos la configuración dentro del programa
        'visiblidad de botones segun el programa
        If BaseDatos.Contains("BD_PROMOCIONES") Then
            Me.btnPromocionFast.Visible = True
            Me.lblPromocionFast.Visible = True
        End If


        If BaseDatos.Contains("BD_INGREDIENTES") Then

        End If


    End Sub

    Private Sub frmPrincipalSolver_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the shared reference here also covers closing by the title bar, not only the
        ' exit button.
        _instancia = Nothing
    End Sub

    Private Sub Cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        _instancia = Nothing
        Me.Close()
    End Sub
    ''' <summary>
    ''' Button and label share a handler. Each child form's Instance either creates the form or
    ''' reuses the open one, so repeated clicks do not stack windows.
    ''' </summary>
    Private Sub btn_Empleados_Click(sender As Object, e As EventArgs) Handles btnEmpleados.Click, lblEmpleados.Click
        Dim aEmpleados As Empleados.frmPrincipal
        aEmpleados = Empleados.frmPrincipal.Instance(Me.conex, Me.disco, Me.proc, Me.idiomaTrad)
        aEmpleados.Show()
    End Sub

    Private Sub btn_Proveedores_Click(sender As Object, e As EventArgs) Handles btnProveedores.Click, lblProveedores.Click
        Dim aProveedores As Proveedores.frmPrincipal
        aProveedores = Proveedores.frmPrincipal.Instance(Me.conex, Me.disco, Me.proc, Me.idiomaTrad)
        aProveedores.Show()
    End Sub

    Private Sub btn_Clientes_Click(sender As Object, e As EventArgs) Handles btnClientes.Click, lblClientes.Click
        Dim aClientes As Clientes.frmPrincipal
        aClientes = Clientes.frmPrincipal.Instance(Me.conex, Me.disco, Me.proc, Me.idiomaTrad)
        aClientes.Show()
    End Sub

    Private Sub btn_Familias_Click(sender As Object, e As EventArgs) Handles btnFamilias.Click, lblFamilias.Click
        Dim aFamilias As Familias.frmSelTipoFamilia
        aFamilias = Familias.frmSelTipoFamilia.Instance(Me.conex, Me.disco, Me.proc, Me.idiomaTrad)
        aFamilias.Show()
    End Sub

    Private Sub btn_Productos_Click(sender As Object, e As EventArgs) Handles btnProductos.Click, lblProductos.Click
        Dim aProductos As Productos.frmPrincipal
        aProductos = Productos.frmPrincipal.Instance(Me.conex, Me.disco, Me.proc, Me.idiomaTrad)
        aProductos.Show()
    End Sub
    Private Sub btnProductosElaborados_Click(sender As Object, e As EventArgs) Handles btnProductosElaborados.Click, lblProductosElaborados.Click
        Dim aProductosElaborados As ProductosElaborados.frmPrincipal
        aProductosElaborados = ProductosElaborados.frmPrincipal.Instance(Me.conex, Me.disco, Me.proc, Me.idiomaTrad)
        aProductosElaborados.Show()
    End Sub
    '---------------------------------------------------------------------------------------------------
    Private Sub btn_FPago_Click(sender As Object, e As EventArgs) Handles btnFPago.Click, lblFPago.Click
        Dim aFPago As FormaPago.frmPrincipal
        aFPago = FormaPago.frmPrincipal.Instance(Me.conex, Me.disco, Me.proc, Me.idiomaTrad)
        aFPago.Show()
    End Sub

    Private Sub btn_SubFamilias_Click(sender As Object, e As EventArgs) Handles btnSubFamilias.Click, lblSubFamilias.Click
        Dim aSubFamilias As SubFamilias.frmPrincipal
        aSubFamilias = SubFamilias.frmPrincipal.Instance(Me.conex, Me.disco, Me.proc, Me.idiomaTrad)
        aSubFamilias.Show()
    End Sub
    '---------------------------------------------------------------------------------------------------------------------
    Private Sub btnPrecios_Click(sender As Object, e As EventArgs) Handles btnPrecios.Click, lblPrecios.Click
        Dim APrecios As Lista_Precios.frmSelAccion

        ' This screen's Instance takes one extra argument, passed here as an empty string; the
        ' salons screen below does the same.
        APrecios = Lista_Precios.frmSelAccion.Instance(Me.conex, Me.disco, Me.proc, Me.idiomaTrad, "")
        APrecios.Show()
    End Sub
    '---------------------------------------------------------------------------------------------------------------------
    Private Sub btnZonas_Click(sender As Object, e As EventArgs) Handles btnZonas.Click, lblZonas.Click
        Dim AZonas As Zonas.frmPrincipal
        AZonas = Zonas.frmPrincipal.Instance(Me.conex, Me.disco, Me.proc, Me.idiomaTrad)
        AZonas.Show()
    End Sub
    '---------------------------------------------------------------------------------------------------------------------
    Private Sub btnPromocionesFast_Click(sender As Object, e As EventArgs) Handles btnPromocionFast.Click, lblPromocionFast.Click
        Dim APromocionesFast As Promociones.frm_PrincipalTPV


        APromocionesFast = Promociones.frm_PrincipalTPV.Instance(Me.conex, Me.disco, Me.proc, Me.idiomaTrad)
        APromocionesFast.Show()
    End Sub
    '---------------------------------------------------------------------------------------------------------------------

    Private Sub btnSalones_Click(sender As Object, e As EventArgs) Handles btnSalones.Click, lblSalones.Click
        Dim ASalones As CrearSalones.frmPrincipal
        ASalones = CrearSalones.frmPrincipal.Instance(Me.conex, Me.disco, Me.proc, Me.idiomaTrad, "")
        ASalones.Show()

        '---------------------------------------------------------------------------------------------------------------------
    End Sub
    '---------------------------------------------------------------------------------------------------------------------

    Private Sub cmdAsistenteIA_Click(sender As Object, e As EventArgs) Handles cmdAsistenteIA.Click
        Dim rutaApp As String

        rutaApp = Application.StartupPath + "\GestionalSolver.exe"
        If System.IO.File.Exists(rutaApp) Then
            Dim nombreProceso As String
            Dim procesos As Process()

            nombreProceso = "GestionalSolver"
            ' Every running process with this name is ended, and each one is awaited before the
            ' next; errors from a process that has already exited are ignored.
            procesos = Process.GetProcessesByName(nombreProceso)

            For Each p As Process In procesos
                Try
                    p.Kill()
                    p.WaitForExit()
                Catch ex As Exception

                End Try
            Next

            ' The one-second pause comes after all the processes end and before a new instance
            ' starts with empty arguments.
            Threading.Thread.Sleep(1000)

            Dim args As String = ""
            Dim objProc As Process = New Process()
            objProc.StartInfo.FileName = rutaApp
            objProc.StartInfo.Arguments = args
            objProc.Start()
        End If
    End Sub
End Class
