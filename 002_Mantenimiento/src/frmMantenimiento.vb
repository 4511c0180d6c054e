Imports System.Data.OleDb

''' <summary>
''' Base of the maintenance screens: the rows of one table in a read-only grid, read on the
''' connection that the menu hands in, coloured and sized for its terminal like the menus. One window
''' is kept per screen: a second call activates the open one, and a closed one is built anew.
''' </summary>
Public Class frmMantenimiento
    Inherits Form

    Private Shared ReadOnly abiertas As New Dictionary(Of Type, frmMantenimiento)
    Friend ReadOnly Rejilla As New DataGridView() With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}

    Protected Shared Function Abrir(Of T As {frmMantenimiento, New})(conexion As OleDbConnection, disco As String, proc As String, tabla As String) As T
        Dim abierta As frmMantenimiento = Nothing
        If abiertas.TryGetValue(GetType(T), abierta) Then
            abierta.Activate()
            Return abierta
        End If
        Dim pantalla As New T()
        pantalla.Cargar(conexion, disco, proc, tabla)
        abiertas(GetType(T)) = pantalla
        Return pantalla
    End Function

    Private Sub Cargar(conexion As OleDbConnection, disco As String, proc As String, tabla As String)
        Text = tabla
        Controls.Add(Rejilla)
        Dim filas As New DataTable()
        filas.Load(New UtilidadesNet.ConexionNet(conexion).ConsultaBD_DataTableReader("SELECT * FROM " & tabla))
        Rejilla.DataSource = filas

        Dim colorear As New UtilidadesNet.ColorearNet(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "_" & Me.GetType.ToString)
        colorear.ColorearFormulario(Me)
        Dim redimensionar As New UtilidadesNet.RedimensionarNet(conexion, disco, proc)
        Dim ancho, alto As Double
        redimensionar.ObtenerDimensiones(ancho, alto)
        redimensionar.CambiarTamaño(Me, Width, Height, ancho, alto, True)
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        abiertas.Remove(Me.GetType)
        MyBase.OnFormClosed(e)
    End Sub
End Class
