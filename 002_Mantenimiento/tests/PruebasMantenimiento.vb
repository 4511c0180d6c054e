Imports System.Data.OleDb
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xUnit makes a new instance per test, with a new folder, and calls Dispose after each test. Tests
''' run one at a time because open windows and the screens' registry are process-wide.
''' </summary>
Public Class PruebasMantenimiento
    Implements IDisposable

    ReadOnly carpeta As String = CarpetaNueva()

    ' The main database, under the name that the menus read as the program's.
    Private Function Base(nombre As String) As OleDbConnection
        ' Every call makes another database file in the folder from the same script, so two menus
        ' in one test read separate data.
        Return CrearBD(carpeta, nombre & ".accdb", "BaseDatos.sql")
    End Function

    Private Function Menu(nombre As String) As frmPrincipal
        Dim frm As frmPrincipal = frmPrincipal.Instance(Base(nombre), "C:\", "CPU1", "es-ES")
        frm.Show()
        Return frm
    End Function

    Private Function MenuSolver(nombre As String) As frmPrincipalSolver
        Dim frm As frmPrincipalSolver = frmPrincipalSolver.Instance(Base(nombre), "C:\", "CPU1", "Español")
        frm.Show()
        Return frm
    End Function

    ' Closes every window a test left open, so the next one builds its own.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms shrinks as windows close, so it is copied to a list before the loop.
        For Each abierto As Form In Application.OpenForms.Cast(Of Form)().ToList()
            abierto.Close()
        Next
    End Sub

    <Fact>
    Public Sub ArrancanLosDosMenus()
        Dim programa As String = BasesDatosPrueba.Programa("002_Mantenimiento", "Mantenimiento.exe")
        Dim bases As String() = {"BaseDatos.accdb", "Configuracion.accdb", "actualizar.mdb"}
        ' Each menu is started once, with no argument and with "solver", next to the three
        ' database files.
        Assert.True(SigueArrancado(programa, "", bases))
        Assert.True(SigueArrancado(programa, "solver", bases))
    End Sub

    <Fact>
    Public Sub FrmPrincipalSeAdaptaAlNombreDeLaBaseDeDatos()
        Dim frm As frmPrincipal = Menu("MELSAREX_TERRAZA")
        ' From the name MELSAREX_TERRAZA, the menu is expected to show Terraza, the MelsaRex panel
        ' in the TPV panel's place, and the promotion button.
        Assert.Equal("Terraza", frm.lblNomComercialGS.Text)
        Assert.True(frm.PanelMelsaRex.Visible)
        Assert.False(frm.PanelTPV.Visible)
        Assert.Equal(frm.PanelTPV.Location, frm.PanelMelsaRex.Location)
        Assert.True(frm.btnPromocionFast.Visible And frm.lblPromocionFast.Visible)
        Assert.NotEqual(frm.btnPromocionFast.Location, frm.btnSalones.Location)
        ' While the menu is open, Instance must return it whatever the arguments, here all empty.
        Assert.Same(frm, frmPrincipal.Instance(Nothing, "", "", ""))
        frm.Close()

        frm = Menu("MELSAREX_PRIROZA")
        ' For PRIROZA, the promotion button and label take the Salones position.
        Assert.Equal(frm.btnPromocionFast.Location, frm.btnSalones.Location)
        Assert.Equal(frm.lblPromocionFast.Location, frm.lblSalones.Location)
        frm.Close()

        frm = Menu("CAFETERIA")
        ' Any other name is shown as is, without promotions and with the TPV panel.
        Assert.Equal("CAFETERIA", frm.Label1.Text)
        Assert.False(frm.btnPromocionFast.Visible)
        Assert.True(frm.PanelTPV.Visible)
    End Sub

    <Fact>
    Public Sub FrmPrincipalSolverMuestraPromocionesYNombraElPrograma()
        Dim frm As frmPrincipalSolver = MenuSolver("BD_PROMOCIONES")
        Assert.True(frm.btnPromocionFast.Visible And frm.lblPromocionFast.Visible)
        frm.Close()

        frm = MenuSolver("BASEDATOS_3")
        Assert.False(frm.btnPromocionFast.Visible)
        ' BASEDATOS_3 is expected to hide promotions and name the program PROGRAMA_3.
        Assert.Equal("PROGRAMA_3", frm.ObtenerNombrePrograma())
    End Sub

    <Fact>
    Public Sub CadaBotonAbreSuPantallaConLasFilasDeSuTabla()
        ' Keys are the control names without their btn or lbl prefix, each mapped to the screen it
        ' must open.
        Dim pantallas As New Dictionary(Of String, Type) From {
            {"Empleados", GetType(Empleados.frmPrincipal)}, {"Proveedores", GetType(Proveedores.frmPrincipal)},
            {"Clientes", GetType(Clientes.frmPrincipal)}, {"Familias", GetType(Familias.frmSelTipoFamilia)},
            {"Productos", GetType(Productos.frmPrincipal)}, {"ProductosElaborados", GetType(ProductosElaborados.frmPrincipal)},
            {"FPago", GetType(FormaPago.frmPrincipal)}, {"SubFamilias", GetType(SubFamilias.frmPrincipal)},
            {"Precios", GetType(Lista_Precios.frmSelAccion)}, {"Zonas", GetType(Zonas.frmPrincipal)},
            {"PromocionFast", GetType(Promociones.frm_PrincipalTPV)}, {"Salones", GetType(CrearSalones.frmPrincipal)}}
        Dim tablas As String() = {"t_empleados", "t_proveedores", "t_clientes", "t_familia", "t_productos", "t_productosElaborados", "t_formaPago", "t_subfamilias", "t_precios", "t_zonas", "t_promociones", "t_salones_p_restaurante"}
        Dim menus As Form() = {Menu("MELSAREX2"), MenuSolver("BD_PROMOCIONES")}
        For Each menu As Form In menus
            ' The connection is read from the menu's private field, cn or conex, so the rows land
            ' in the database the screens read.
            Dim cn As OleDbConnection = menu.GetType().GetField(If(TypeOf menu Is frmPrincipal, "cn", "conex"), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(menu)
            For Each tabla As String In tablas
                ' Each table gets one row whose nombre is the table's own name. Cargar also puts
                ' that name in the window title, and the check below compares the two.
                Grabar(cn, "INSERT INTO " & tabla & " (codigo, nombre) VALUES (1, ?)", tabla)
            Next
            For Each pantalla As KeyValuePair(Of String, Type) In pantallas
                For Each prefijo As String In {"btn", "lbl"}
                    ' Both the button and its label, searched anywhere in the menu, must open the
                    ' screen. A missing control fails on index 0.
                    Dim boton As Button = menu.Controls.Find(prefijo & pantalla.Key, True)(0)
                    boton.PerformClick()
                    ' Single needs exactly one maintenance window, so each window is closed before
                    ' the next click.
                    Dim abierta As frmMantenimiento = Application.OpenForms.OfType(Of frmMantenimiento)().Single()
                    Assert.IsType(pantalla.Value, abierta)
                    Assert.Equal(1, abierta.Rejilla.Rows.Count)
                    Assert.Equal(abierta.Text, abierta.Rejilla.Rows(0).Cells("nombre").Value)
                    abierta.Close()
                Next
            Next
            menu.Close()
        Next
    End Sub

    <Fact>
    Public Sub LasPantallasSonUnaVentanaCadaUna()
        Dim cn As OleDbConnection = Base("CAFETERIA")
        Dim pantalla As Zonas.frmPrincipal = Zonas.frmPrincipal.Instance(cn, "C:\", "CPU1", "es-ES")
        ' Shown before closing, so that Close raises FormClosed. frmMantenimiento then drops the
        ' window from its registry, and the next Instance builds a new one.
        pantalla.Show()
        Assert.Same(pantalla, Zonas.frmPrincipal.Instance(cn, "C:\", "CPU1", "es-ES"))
        pantalla.Close()
        Dim nueva As Zonas.frmPrincipal = Zonas.frmPrincipal.Instance(cn, "C:\", "CPU1", "es-ES")
        nueva.Show()
        Assert.NotSame(pantalla, nueva)
    End Sub

    <Fact>
    Public Sub LosColoresYElTamañoGuardadosSeAplicanAlConstruir()
        Dim cn As OleDbConnection = Base("CAFETERIA")
        ' This is the same key form the screens use for their colours: assembly name, '_', full
        ' type name. 'C:\CPU1' joins the disk and the name passed to Instance.
        Dim clave As String = GetType(frmPrincipal).Assembly.GetName().Name & "_" & GetType(frmPrincipal).ToString()
        Grabar(cn, "INSERT INTO t_colores (terminal, formulario, colorFondo, colorBarras, colorLetra) VALUES ('C:\CPU1', ?, ?, ?, ?)", clave, Color.Navy.ToArgb(), Color.Gold.ToArgb(), Color.Red.ToArgb())
        Grabar(cn, "INSERT INTO t_terminales (terminal, ancho, alto) VALUES ('C:\CPU1', 800, 600)")
        Dim frm As frmPrincipal = frmPrincipal.Instance(cn, "C:\", "CPU1", "es-ES")
        ' Size and colours must already hold after construction. Colours are compared by ToArgb,
        ' since Color equality also compares names.
        Assert.Equal(New Size(800, 600), frm.Size)
        Assert.Equal(Color.Navy.ToArgb(), frm.PanelFondo.BackColor.ToArgb())
        frm.Show()
        ' The bar colour is expected on the line only once the menu is shown.
        Assert.Equal(Color.Gold.ToArgb(), frm.LineaHorizontal1.ColorLinea.ToArgb())
    End Sub

    <Fact>
    Public Sub AlTerminarDeRedimensionarSeEscalanLosControles()
        Dim cn As OleDbConnection = Base("CAFETERIA")
        Grabar(cn, "INSERT INTO t_terminales (terminal, ancho, alto) VALUES ('C:\CPU1', 800, 600)")
        Dim frm As frmPrincipal = frmPrincipal.Instance(cn, "C:\", "CPU1", "es-ES")
        Dim ancho As Integer = frm.cmd_salir.Width, alto As Integer = frm.cmd_salir.Height
        ' The resize handlers are called by name around the size change. From 800 × 600 to 1000 ×
        ' 900 the factors are 1.25 and 1.5, and the exit button must scale by them within one
        ' pixel.
        Llamar(frm, "frmPrincipal_ResizeBegin", frm, EventArgs.Empty)
        frm.Size = New Size(1000, 900)
        Llamar(frm, "frmPrincipal_ResizeEnd", frm, EventArgs.Empty)
        Assert.Equal(New Size(1000, 900), frm.Size)
        Assert.InRange(frm.cmd_salir.Width, ancho * 1.25 - 1, ancho * 1.25 + 1)
        Assert.InRange(frm.cmd_salir.Height, alto * 1.5 - 1, alto * 1.5 + 1)
        frm.Show()
    End Sub

    <Fact>
    Public Sub SalirCierraElMenuYElSiguienteEsNuevo()
        Dim frm As frmPrincipal = Menu("CAFETERIA")
        frm.cmd_salir.PerformClick()
        ' Salir must dispose the menu, so the next Instance builds a new one.
        Assert.True(frm.IsDisposed)
        Assert.NotSame(frm, Menu("BAR"))

        Dim solver As frmPrincipalSolver = MenuSolver("RESTAURANTE")
        solver.cmd_Salir.PerformClick()
        Assert.True(solver.IsDisposed)
        Assert.NotSame(solver, MenuSolver("TABERNA"))
    End Sub

End Class
