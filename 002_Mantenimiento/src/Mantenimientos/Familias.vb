Imports System.Data.OleDb

Namespace Familias

    ''' <summary>The product families: the rows of t_familia.</summary>
    Public Class frmSelTipoFamilia
        Inherits frmMantenimiento

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmSelTipoFamilia
            Get
                ' Abrir registers the window under this type, so only one families screen exists
                ' at a time. A closed one is rebuilt from t_familia.
                Return Abrir(Of frmSelTipoFamilia)(conexion, disco, proc, "t_familia")
            End Get
        End Property
    End Class

End Namespace
