Imports System.Data.OleDb

Namespace Promociones

    ''' <summary>The promotions: the rows of t_promociones.</summary>
    Public Class frm_PrincipalTPV
        Inherits frmMantenimiento

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frm_PrincipalTPV
            Get
                ' Returns the open promotions window after activating it, or a new one whose grid
                ' holds every row of t_promociones.
                Return Abrir(Of frm_PrincipalTPV)(conexion, disco, proc, "t_promociones")
            End Get
        End Property
    End Class

End Namespace
