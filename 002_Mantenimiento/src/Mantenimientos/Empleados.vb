Imports System.Data.OleDb

Namespace Empleados

    ''' <summary>The employees: the rows of t_empleados.</summary>
    Public Class frmPrincipal
        Inherits frmMantenimiento

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
            Get
                ' Returns the one open employees screen, activated, or builds a new one whose grid
                ' and title come from t_empleados.
                Return Abrir(Of frmPrincipal)(conexion, disco, proc, "t_empleados")
            End Get
        End Property
    End Class

End Namespace
