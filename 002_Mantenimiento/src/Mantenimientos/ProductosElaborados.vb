Imports System.Data.OleDb

Namespace ProductosElaborados

    ''' <summary>The prepared products: the rows of t_productosElaborados.</summary>
    Public Class frmPrincipal
        Inherits frmMantenimiento

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
            Get
                ' One window per type through Abrir: the prepared products screen is activated
                ' when open, or built from t_productosElaborados with the terminal's colours and
                ' size.
                Return Abrir(Of frmPrincipal)(conexion, disco, proc, "t_productosElaborados")
            End Get
        End Property
    End Class

End Namespace
