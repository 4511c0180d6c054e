Imports System.Data.OleDb

Namespace Lista_Precios

    ''' <summary>The price lists: the rows of t_precios.</summary>
    Public Class frmSelAccion
        Inherits frmMantenimiento

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String, Optional opcion As String = "") As frmSelAccion
            Get
                ' While a price list window is open, it is activated and returned. Otherwise Abrir
                ' builds one, loads t_precios and applies the terminal's colours and size.
                Return Abrir(Of frmSelAccion)(conexion, disco, proc, "t_precios")
            End Get
        End Property
    End Class

End Namespace
