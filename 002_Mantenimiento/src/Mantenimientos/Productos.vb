Imports System.Data.OleDb

Namespace Productos

    ''' <summary>The products: the rows of t_productos.</summary>
    Public Class frmPrincipal
        Inherits frmMantenimiento

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
            Get
                ' Reuses the open products window if there is one. A new one loads all of
                ' t_productos and is coloured and sized for the terminal.
                Return Abrir(Of frmPrincipal)(conexion, disco, proc, "t_productos")
            End Get
        End Property
    End Class

End Namespace
