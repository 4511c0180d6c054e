Imports System.Data.OleDb

Namespace CrearSalones

    ''' <summary>The restaurant rooms: the rows of t_salones_p_restaurante.</summary>
    Public Class frmPrincipal
        Inherits frmMantenimiento

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String, Optional opcion As String = "") As frmPrincipal
            Get
                ' Through Abrir, a second call while the rooms screen is open activates it. After
                ' it closes, the next call reads t_salones_p_restaurante anew.
                Return Abrir(Of frmPrincipal)(conexion, disco, proc, "t_salones_p_restaurante")
            End Get
        End Property
    End Class

End Namespace
