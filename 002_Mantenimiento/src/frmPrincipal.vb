' Main menu form of a maintenance program. It is built either around a connection and
' disk/processor values from the caller, or by opening the general connection and reading those
' values from a local configuration database. Then it colors and rescales itself through the
' UtilidadesNet helpers. It derives an upper-case database name that decides which buttons and
' captions appear. Each menu button opens a child form through that form's shared Instance,
' passing on the same cn, Disco, Procesador and language. Only one instance is kept in c_Instance,
' which is cleared when the form closes.
Imports System.Data.OleDb
Public Class frmPrincipal

#Region "Definición de Variables"
    ''' <summary>
    ''' Wraps cn for queries; it is rebuilt at Load around whatever cn holds then.
    ''' </summary>
    Dim ConexBD As UtilidadesNet.ConexionNet   ' Variable para la conexion General
    ''' <summary>
    ''' Connection handed to every child form; in the first constructor it comes from the caller and
    ''' is not opened here.
    ''' </summary>
    Dim cn As OleDbConnection
    Dim cnInforme As OleDbConnection

    Dim RedimensionarFormulario As UtilidadesNet.RedimensionarNet   ' Variable para Redimensionar
    Dim ColorearForm As UtilidadesNet.ColorearNet   ' Variable para ColorearNet Programa En VarGlobalesNet
    Dim Disco As String
    Dim Procesador As String
    ''' <summary>
    ''' anchoForm and altoForm hold the last known form size and serve as the "before" size when a
    ''' resize ends.
    ''' </summary>
    Dim anchoForm As Double
    Dim altoForm As Double
    Dim idiomaListFormularios As String
    Dim procesoEjecutandose As String
    Dim nombreBD As String
    Dim TratarIdiomas As UtilidadesNet.IdiomasNet
    Dim ColorForm As Color
    Dim ColorLetra As Color

    ''' <summary>
    ''' Shared single instance handed out by Instance and cleared on close.
    ''' </summary>
    Private Shared c_Instance As frmPrincipal
#End Region

#Region " Codigo generado por el Diseñador de Windows Forms "

    ''' <summary>
    ''' Takes the caller's language as given, unlike the parameterless constructor, which reads it
    ''' from the Configuracion table.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, proc As String, ByVal idiomaTrad As String)
        MyBase.New()

        ' Comprobar conexionBd
        cn = conexion
        ConexBD = New UtilidadesNet.ConexionNet(cn)
        Me.Disco = disco
        Procesador = proc
        ' The color key joins the assembly name and the full type name, e.g. assembly "App" with
        ' type "App.frmPrincipal" gives "App_App.frmPrincipal".
        ColorearForm = New UtilidadesNet.ColorearNet(cn, Me.Disco, Procesador, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "_" & Me.GetType.ToString)

        RedimensionarFormulario = New UtilidadesNet.RedimensionarNet(cn, Me.Disco, Procesador)

        idiomaListFormularios = idiomaTrad
        procesoEjecutandose = Me.Disco & Procesador

        'Conexion con la Base de Datos de Informes
        AbroConexionInformes()
        'Recogemos el Nombre de la BBDD
        nombreBD = obtenerNombreBD()

        ' lanzarPrincipal runs InitializeComponent and uses ColorearForm and RedimensionarFormulario,
        ' so cn, ColorearForm, RedimensionarFormulario and nombreBD must all be set before this call.
        ' PantallaInicial also reads nombreBD at Load.
        lanzarPrincipal()
    End Sub

    'Constructor Original
    Public Sub New()
        ' Parameterless constructor: gathers everything itself, reading disk and processor locally
        ' and opening the general connection.
        MyBase.New()

        ' Disco and Procesador are filled here by reference and must be ready before
        ' RedimensionarFormulario and ColorearForm are built from them.
        ObtenerDisco_Procesador(Disco, Procesador)

        ConexBD = UtilidadesNet.ConexionNet.AbrirConexion()

        ' cn is taken from the freshly opened wrapper so that every later step and child form uses
        ' that same connection.
        cn = ConexBD._conexion

        RedimensionarFormulario = New UtilidadesNet.RedimensionarNet(cn, Disco, Procesador)
        ColorearForm = New UtilidadesNet.ColorearNet(cn, Disco, Procesador, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "_" & Me.GetType.ToString)

        procesoEjecutandose = Disco & Procesador

        'Conexion con la Base de Datos de Informes
        AbroConexionInformes()
        'Recogemos el Nombre de la BBDD
        nombreBD = obtenerNombreBD()


        ' es-ES is kept when Configuracion has no row; a DBNull IdiomaEnUso also falls back to
        ' es-ES, otherwise the stored value is used.
        idiomaListFormularios = "es-ES"
        Dim dtIdiomas As DataTableReader = ConexBD.ConsultaBD_DataTableReader("Select IdiomaEnUso from Configuracion")
        If dtIdiomas.Read Then
            idiomaListFormularios = IIf(IsDBNull(dtIdiomas.Item("IdiomaEnUso")), "es-ES", dtIdiomas.Item("IdiomaEnUso"))
        End If

        lanzarPrincipal()

    End Sub

#End Region

#Region "Instancia"

    ''' <summary>
    ''' Only the first call uses its arguments to build the form; later calls ignore them and just
    ''' activate the existing form until c_Instance is cleared.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmPrincipal
        Get
            If c_Instance Is Nothing Then
                c_Instance = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else
                c_Instance.Activate()
            End If
            Return c_Instance
        End Get
    End Property

#End Region

#Region "Load"

    Private Sub frmPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Replaces the wrapper made in either constructor with a new one over the current cn.
        ConexBD = New UtilidadesNet.ConexionNet(cn)

        PantallaInicial()

    End Sub

#End Region

#Region "Procedimientos Privados"

    Public Sub PantallaInicial()

        RestriccionesXPrograma()

        ' Anchors Panel1 20 pixels above the bottom of the working area, e.g. a working height of
        ' 1040 and a panel height of 100 give Top = 920.
        Panel1.Top = Screen.PrimaryScreen.WorkingArea.Height - Panel1.Size.Height - 20

        ' Places the title immediately to the right of PictureBox2.
        lb_tituloprograma.Left = PictureBox2.Left + PictureBox2.Width

        ' Contains matches any name with MELSAREX in it, such as MELSAREX_TERRAZA. PanelMelsaRex then
        ' takes PanelTPV's place.
        If nombreBD.Contains("MELSAREX") Then
            PanelMelsaRex.Location = PanelTPV.Location

            PanelTPV.Visible = False
            PanelMelsaRex.Visible = True

            lblNomComercialGS.Text = NombreComercial()
        Else
            Label1.Text = NombreComercial()

        End If

        LineaHorizontal1.ColorLinea = ColorearForm.ObtenerColor_Barras

    End Sub


    ''' <summary>
    ''' Dependiendo de la Base de Datos obtener el NombreComercial para que aparezca en la pantalla Principal
    ''' </summary>
    Friend Function NombreComercial() As String

        ' Exact, case-sensitive matches on the already upper-cased name; any name with no mapping
        ' is shown unchanged.
        Select Case nombreBD
            Case "MELSAREX2"
                Return "Mesas"
            Case "MELSAREX_PRIROZA"
                Return "Priroza"
            Case "MELSAREX_TERRAZA"
                Return "Terraza"
            Case "MELSAREX_PISCINA"
                Return "El Ranchito"
            Case "MELSAREX_PELDAVIA"
                Return "Peldavia"
            Case "MELSAREX_BRAREVIK"
                Return "Brarevik"
            Case Else
                Return nombreBD
        End Select


    End Function

    ''' <summary>
    ''' Dependiendo del proceso se realizarán una serie de restricciones
    ''' </summary>
    Public Sub RestriccionesXPrograma()

        'Dependiendo de la BBDD que use poner una serie de formularios u otras
        If nombreBD.Contains("MELSAREX") Then

            'Para el Caso de MELSAREX Mostrar Promoción FAST
            btnPromocionFast.Visible = True
            lblPromocionFast.Visible = True

        End If

        ' For the two names tested here, the Salones button and label are moved onto the spot used
        ' by the promotion button and label.
        If nombreBD.Contains("MELSAREX2") Or nombreBD.Contains("MELSAREX_PRIROZA") Then
            btnSalones.Location = btnPromocionFast.Location

            lblSalones.Location = lblPromocionFast.Location
        End If


    End Sub

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist before they are colored and
    ''' rescaled; both constructors call this as their last step.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()

        ColorearForm.ColorearFormulario(Me)

        RedimensionarFormulario.ObtenerDimensiones(anchoForm, altoForm)
        ' Scales from the designer size to the stored dimensions that ObtenerDimensiones leaves in
        ' anchoForm and altoForm, following the same from-then-to order used in ResizeEnd.
        RedimensionarFormulario.CambiarTamaño(Me, Me.Width, Me.Height, anchoForm, altoForm, True)

        ' Records the size actually reached, so it becomes the baseline for the next user resize.
        anchoForm = Me.Width
        altoForm = Me.Height

        ColorLetra = ColorearForm.Obtenercolorletra
    End Sub

    ''' <summary>
    ''' Translation is skipped for es-ES, so only other languages build an IdiomasNet and translate
    ''' the controls using cn.
    ''' </summary>
    Private Sub TraducirIdioma()
        If idiomaListFormularios <> "es-ES" Then
            TratarIdiomas = New UtilidadesNet.IdiomasNet()
            TratarIdiomas.TraducirFormulario(cn, Me)
        End If
    End Sub

    ''' <summary>
    ''' Each call replaces cnInforme with a new connection object and does not open it.
    ''' </summary>
    Public Sub AbroConexionInformes()
        Dim cadenaConexion As String = ""
        cnInforme = New OleDbConnection(cadenaConexion)
    End Sub

    Private Sub SeleccionarBaseDatos()
        Dim dlgAbrir As New OpenFileDialog()
        dlgAbrir.Title = ""
        dlgAbrir.InitialDirectory = ""
        dlgAbrir.Filter = ""
        dlgAbrir.FilterIndex = 2
        dlgAbrir.RestoreDirectory = True

        ' cn is replaced only when the dialog returns OK and a non-empty path was chosen.
        If dlgAbrir.ShowDialog() = DialogResult.OK Then
            Try
                Dim rutaFichero As String = dlgAbrir.FileName
                If rutaFichero.Length > 0 Then
                    Dim cadenaConexion As String = "" & rutaFichero
                    cn = New OleDbConnection(cadenaConexion)
                    Try
                        cn.Open()
                    Catch ex As Exception
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show("" & ex.Message)
            End Try
        End If
    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""
        ' Takes the file name from DataSource and keeps the text before its first dot, e.g.
        ' "C:\Datos\Tienda.accdb" gives "Tienda".
        nombre = Split(System.IO.Path.GetFileName(cn.DataSource), ".")(0)

        ' For SQL Server strings DataSource names the server rather than a file, so the Database
        ' property is used instead; Or evaluates both tests.
        If LCase(cn.ConnectionString).Contains("sql server") Or LCase(cn.ConnectionString).Contains("mssql") Then nombre = cn.Database

        ' Upper-casing makes the Contains and Select Case checks in this form independent of how
        ' the name was written.
        Return UCase(nombre)
    End Function

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""

        ' Reads the local configuration database stored beside the executable.
        Dim cadenaConexion As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\Configuracion.accdb"
        Dim conexionLocal As New OleDbConnection(cadenaConexion)
        ' Open sits outside the Try, so a failure here throws before Finally and nothing needs
        ' closing; only the first row of t_bd_backup is read, and an empty table leaves both
        ' values blank.
        conexionLocal.Open()
        Try
            Dim conexLocal As New UtilidadesNet.ConexionNet(conexionLocal)
            Dim dtDatos As DataTableReader = conexLocal.ConsultaBD_DataTableReader("SELECT * FROM t_bd_backup")
            If dtDatos.Read Then
                disco = dtDatos.Item("disco")
                procesador = dtDatos.Item("procesador")
            End If
        Finally
            conexionLocal.Close()
        End Try
    End Sub

#End Region

#Region "Redimensionar"

    Private Sub frmPrincipal_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        ' Stores the size before the drag so ResizeEnd knows where it started.
        anchoForm = Me.Width
        altoForm = Me.Height
    End Sub

    Private Sub frmPrincipal_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim anchoActual As Double = Me.Width
        Dim altoActual As Double = Me.Height

        ' Puts the form back to its pre-drag size, then lets CambiarTamaño rescale from old to
        ' new, e.g. 800x600 dragged to 1000x750 is reset to 800x600 and then scaled toward
        ' 1000x750.
        Me.Width = anchoForm
        Me.Height = altoForm

        RedimensionarFormulario.CambiarTamaño(Me, anchoForm, altoForm, anchoActual, altoActual, True)

        ' The resulting size becomes the baseline for the next drag.
        anchoForm = Me.Width
        altoForm = Me.Height
    End Sub

    Private Sub frmPrincipal_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub

#End Region

#Region "Timer Idiomas"

    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        ' The timer switches itself off on its first tick, so it fires at most once each time it
        ' is enabled.
        tmrIdiomas.Enabled = False
    End Sub

#End Region

#Region "Boton Salir"

    Private Sub cmd_salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_salir.Click

        ' Clearing the shared instance before closing lets the next Instance call build a new
        ' form; FormClosing clears it again for closes that bypass this button.
        c_Instance = Nothing
        Me.Close()

    End Sub

#End Region

#Region "Botón Empleados"

    ''' <summary>
    ''' Bound to both the button and its label; the child Instance returns an already open form if
    ''' one exists, so repeated clicks do not open duplicates.
    ''' </summary>
    Private Sub btnEmpleados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmpleados.Click, lblEmpleados.Click

        Dim frm As Empleados.frmPrincipal = Empleados.frmPrincipal.Instance(cn, Disco, Procesador, idiomaListFormularios)
        frm.Show()

    End Sub

#End Region

#Region "Botón Proveedores"
    Private Sub btnProveedores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProveedores.Click, lblProveedores.Click

        Dim frm As Proveedores.frmPrincipal = Proveedores.frmPrincipal.Instance(cn, Disco, Procesador, idiomaListFormularios)
        frm.Show()

    End Sub
#End Region

#Region "Botón Clientes"

    Private Sub btnClientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClientes.Click, lblClientes.Click

        Dim frm As Clientes.frmPrincipal = Clientes.frmPrincipal.Instance(cn, Disco, Procesador, idiomaListFormularios)
        frm.Show()

    End Sub

#End Region

#Region "Boton Familias"

    Private Sub btnFamilias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFamilias.Click, lblFamilias.Click

        ' Families open a type-selection form first rather than the main families form.
        Dim frm As Familias.frmSelTipoFamilia = Familias.frmSelTipoFamilia.Instance(cn, Disco, Procesador, idiomaListFormularios)
        frm.Show()

    End Sub

#End Region

#Region "Boton Productos"

    Private Sub btnProductos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProductos.Click, lblProductos.Click

        Dim frm As Productos.frmPrincipal = Productos.frmPrincipal.Instance(cn, Disco, Procesador, idiomaListFormularios)
        frm.Show()

    End Sub

#End Region

#Region "Botón Productos Elaborados"
    Private Sub btnProductosElaborados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProductosElaborados.Click, lblProductosElaborados.Click

        Dim frm As ProductosElaborados.frmPrincipal = ProductosElaborados.frmPrincipal.Instance(cn, Disco, Procesador, idiomaListFormularios)
        frm.Show()

    End Sub

#End Region

#Region "Botón Forma Pago"

    Private Sub btnFPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFPago.Click, lblFPago.Click

        Dim frm As FormaPago.frmPrincipal = FormaPago.frmPrincipal.Instance(cn, Disco, Procesador, idiomaListFormularios)
        frm.Show()

    End Sub

#End Region

#Region "Botón Subfamilias"

    Private Sub btnSubFamilias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubFamilias.Click, lblSubFamilias.Click

        Dim frm As SubFamilias.frmPrincipal = SubFamilias.frmPrincipal.Instance(cn, Disco, Procesador, idiomaListFormularios)
        frm.Show()

    End Sub

#End Region

#Region "Boton Precios"
    Private Sub btnPrecios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrecios.Click, lblPrecios.Click
        ' Price lists also start at an action-selection form.
        Dim frm As Lista_Precios.frmSelAccion = Lista_Precios.frmSelAccion.Instance(cn, Disco, Procesador, idiomaListFormularios)
        frm.Show()
    End Sub

#End Region

#Region "Boton Zonas"

    Private Sub btnZonas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZonas.Click, lblZonas.Click

        Dim frm As Zonas.frmPrincipal = Zonas.frmPrincipal.Instance(cn, Disco, Procesador, idiomaListFormularios)
        frm.Show()
    End Sub

#End Region

#Region "Botón Promociones FAST"

    Private Sub btnPromocionFast_Click(sender As Object, e As EventArgs) Handles btnPromocionFast.Click, lblPromocionFast.Click

        'Cargo el Formulario 
        Dim frmTPV As Promociones.frm_PrincipalTPV = Promociones.frm_PrincipalTPV.Instance(cn, Disco, Procesador, idiomaListFormularios)
        frmTPV.Show()

    End Sub

#End Region

#Region "Evento Paint del PanelFondo"

    Private Sub PanelFondo_Paint(sender As Object, e As PaintEventArgs) Handles PanelFondo.Paint
    End Sub

#End Region

#Region "Boton Salones"

    Private Sub btnSalones_Click(sender As Object, e As EventArgs) Handles btnSalones.Click, lblSalones.Click
        Dim FrmSalones As CrearSalones.frmPrincipal = CrearSalones.frmPrincipal.Instance(cn, Disco, Procesador, idiomaListFormularios)
        FrmSalones.Show()
    End Sub

#End Region

#Region "Boton Cerrar Formulario"

    Private Sub frmPrincipal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Covers every way of closing, such as the title-bar close, so a later Instance call never
        ' returns a disposed form.
        c_Instance = Nothing
    End Sub

#End Region


#Region "Formulario Asistente IA"

    Private Sub cmdAsistenteIA_Click(sender As Object, e As EventArgs) Handles cmdAsistenteIA.Click

        ' Looks for the assistant executable in the application folder and does nothing if it is
        ' absent.
        Dim rutaFicheroAsistenteIa As String = Application.StartupPath & "\OpenVINO_Chat.exe"

        'Preguntar si existe el Fichero
        If System.IO.File.Exists(rutaFicheroAsistenteIa) Then
            'Abrimos el Programa
            'Cerramos todas las instancias anteriores
            Dim nombreProceso As String = "OpenVINO_Chat"
            ' Every running process with this name is killed and awaited; errors such as a process
            ' that has already exited are ignored so the loop continues.
            Dim procesos() As Process = Process.GetProcessesByName(nombreProceso)

            For Each proceso As Process In procesos
                Try
                    proceso.Kill()
                    proceso.WaitForExit()
                Catch ex As Exception
                End Try
            Next

            ' Esperar un momento antes de lanzar la nueva instancia
            System.Threading.Thread.Sleep(1000)

            'Ejecutamos el Programa
            Dim argumentosOVC As String = ""

            Dim processOVC As New Process()
            processOVC.StartInfo.FileName = rutaFicheroAsistenteIa
            processOVC.StartInfo.Arguments = argumentosOVC
            ' Starts the new process without waiting for it.
            processOVC.Start()
        End If

    End Sub

#End Region
End Class
