Imports System.Data.OleDb

Namespace SubFamilias

    ''' <summary>The product subfamilies: the rows of t_subfamilias.</summary>
    Public Class frmPrincipal
        Inherits frmMantenimiento

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
            Get
                ' Activates and returns the subfamilies window already open, or builds one that
                ' reads all of t_subfamilias, titled with the table name.
                Return Abrir(Of frmPrincipal)(conexion, disco, proc, "t_subfamilias")
            End Get
        End Property
    End Class

End Namespace
