Imports System.Data.OleDb

Namespace Proveedores

    ''' <summary>The suppliers: the rows of t_proveedores.</summary>
    Public Class frmPrincipal
        Inherits frmMantenimiento

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
            Get
                ' Abrir's registry is keyed by type, so this suppliers screen is shared until it
                ' closes. It is then rebuilt from t_proveedores on the next call.
                Return Abrir(Of frmPrincipal)(conexion, disco, proc, "t_proveedores")
            End Get
        End Property
    End Class

End Namespace
