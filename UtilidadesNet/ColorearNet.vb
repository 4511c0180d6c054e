Imports System.Data.OleDb

Namespace Global.UtilidadesNet

    ''' <summary>
    ''' Colours stored in t_colores for a terminal and a form key. With no stored row the form keeps
    ''' its designed colours and the bar and letter colours are WhiteSmoke.
    ''' </summary>
    Public Class ColorearNet
        Private _fondo As Color?
        Private _barras As Color = Color.WhiteSmoke
        Private _letra As Color = Color.WhiteSmoke

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, formulario As String)
            Dim lector As DataTableReader = New ConexionNet(conexion).ConsultaBD_DataTableReader("SELECT colorFondo, colorBarras, colorLetra FROM t_colores WHERE terminal=? AND formulario=?", disco & proc, formulario)
            If lector.Read() Then
                If Not IsDBNull(lector("colorFondo")) Then _fondo = Color.FromArgb(lector("colorFondo"))
                If Not IsDBNull(lector("colorBarras")) Then _barras = Color.FromArgb(lector("colorBarras"))
                If Not IsDBNull(lector("colorLetra")) Then _letra = Color.FromArgb(lector("colorLetra"))
            End If
            lector.Close()
        End Sub

        ''' <summary>Paints the stored background on the form and on the panels placed directly on it.</summary>
        Public Sub ColorearFormulario(formulario As Form)
            If Not _fondo.HasValue Then Exit Sub
            formulario.BackColor = _fondo.Value
            For Each control As Control In formulario.Controls
                If TypeOf control Is Panel Then control.BackColor = formulario.BackColor
            Next
        End Sub

        Public Function ObtenerColor_Barras() As Color
            Return _barras
        End Function

        Public Function Obtenercolorletra() As Color
            Return _letra
        End Function
    End Class

End Namespace
