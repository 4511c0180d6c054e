Imports System.Data.OleDb

Namespace Global.UtilidadesNet

    ''' <summary>Translates the texts of a form into the language in use (Configuracion.IdiomaEnUso).</summary>
    Public Class IdiomasNet

        ''' <summary>
        ''' Reads every original/translation pair for the language in use into a dictionary, then
        ''' walks the form's controls with it; the form's own caption is left as it is.
        ''' </summary>
        Public Sub TraducirFormulario(conexion As OleDbConnection, formulario As Form)
            Dim datos As New ConexionNet(conexion)
            Dim traducciones As New Dictionary(Of String, String)
            Dim lector As DataTableReader = datos.ConsultaBD_DataTableReader("SELECT t.original, t.traduccion FROM t_traducciones t INNER JOIN Configuracion c ON t.idioma = c.IdiomaEnUso")
            While lector.Read()
                ' Indexer assignment rather than Add, so a repeated original keeps the last
                ' translation read instead of throwing.
                traducciones(lector("original")) = lector("traduccion")
            End While
            lector.Close()
            Traducir(formulario.Controls, traducciones)
        End Sub

        Private Sub Traducir(controles As Control.ControlCollection, traducciones As Dictionary(Of String, String))
            For Each control As Control In controles
                ' The whole Text must match a key exactly and case-sensitively; anything else
                ' stays untouched.
                If traducciones.ContainsKey(control.Text) Then control.Text = traducciones(control.Text)
                ' Recursing reaches controls nested in containers at any depth.
                Traducir(control.Controls, traducciones)
            Next
        End Sub
    End Class

End Namespace
