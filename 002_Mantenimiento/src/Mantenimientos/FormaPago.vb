Imports System.Data.OleDb

Namespace FormaPago

    ''' <summary>The payment methods: the rows of t_formaPago.</summary>
    Public Class frmPrincipal
        Inherits frmMantenimiento

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
            Get
                ' A new screen shows every row of t_formaPago in its read-only grid, titled with
                ' the table name; an open one is just activated.
                Return Abrir(Of frmPrincipal)(conexion, disco, proc, "t_formaPago")
            End Get
        End Property
    End Class

End Namespace
