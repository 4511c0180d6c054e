Imports System.Data.OleDb

Namespace Global.UtilidadesNet

    ''' <summary>Screen size stored for a terminal, and the scaling of a form to a new size.</summary>
    Public Class RedimensionarNet
        Private ReadOnly _conexion As ConexionNet
        Private ReadOnly _terminal As String

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String)
            _conexion = New ConexionNet(conexion)
            _terminal = disco & proc
        End Sub

        ''' <summary>The size stored in t_terminales for this terminal, else the primary screen's working area.</summary>
        Public Sub ObtenerDimensiones(ByRef ancho As Double, ByRef alto As Double)
            ancho = Screen.PrimaryScreen.WorkingArea.Width
            alto = Screen.PrimaryScreen.WorkingArea.Height
            Dim lector As DataTableReader = _conexion.ConsultaBD_DataTableReader("SELECT ancho, alto FROM t_terminales WHERE terminal=?", _terminal)
            If lector.Read() AndAlso Not IsDBNull(lector("ancho")) AndAlso Not IsDBNull(lector("alto")) Then
                ancho = lector("ancho")
                alto = lector("alto")
            End If
            lector.Close()
        End Sub

        ''' <summary>Gives the form the new size and scales its controls, and their fonts when fuentes is True.</summary>
        Public Sub CambiarTamaño(formulario As Form, anchoAnterior As Double, altoAnterior As Double, anchoNuevo As Double, altoNuevo As Double, fuentes As Boolean)
            formulario.Size = New Size(CInt(anchoNuevo), CInt(altoNuevo))
            Escalar(formulario.Controls, anchoNuevo / anchoAnterior, altoNuevo / altoAnterior, fuentes)
        End Sub

        Private Sub Escalar(controles As Control.ControlCollection, factorX As Double, factorY As Double, fuentes As Boolean)
            For Each control As Control In controles
                control.SetBounds(CInt(control.Left * factorX), CInt(control.Top * factorY), CInt(control.Width * factorX), CInt(control.Height * factorY))
                If fuentes Then control.Font = New Font(control.Font.FontFamily, CSng(control.Font.Size * Math.Min(factorX, factorY)), control.Font.Style)
                Escalar(control.Controls, factorX, factorY, fuentes)
            Next
        End Sub
    End Class

End Namespace
