Imports System.Data.OleDb
Imports System.Text.RegularExpressions

Namespace Global.UtilidadesNet

    ''' <summary>
    ''' Access to a database over one OLE DB connection, which it opens when a call finds it closed.
    ''' </summary>
    Public Class ConexionNet
        Public _conexion As OleDbConnection

        Public Sub New(conexion As OleDbConnection)
            _conexion = conexion
        End Sub

        ''' <summary>Opens the main database, BaseDatos.accdb in the program's folder.</summary>
        Public Shared Function AbrirConexion() As ConexionNet
            Dim conexion As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\BaseDatos.accdb")
            conexion.Open()
            Return New ConexionNet(conexion)
        End Function

        ''' <summary>Runs a query and hands back its rows, already read, with the connection free again.</summary>
        Public Function ConsultaBD_DataTableReader(sql As String, ParamArray valores() As Object) As DataTableReader
            Dim tabla As New DataTable()
            Dim adaptador As New OleDbDataAdapter(Comando(sql, valores))
            adaptador.Fill(tabla)
            Return tabla.CreateDataReader()
        End Function

        ''' <summary>Runs an INSERT, UPDATE or DELETE and returns the rows it touched.</summary>
        Public Function GrabacionBD(sql As String, ParamArray valores() As Object) As Integer
            Dim orden As OleDbCommand = Comando(sql, valores)
            GrabacionBD = orden.ExecuteNonQuery()
            orden.Dispose()
        End Function

        ''' <summary>
        ''' Inserts one row. valores holds "campo=valor," pairs with the values as they are, unquoted;
        ''' they go in as parameters.
        ''' </summary>
        Public Function Insert_BD_Local(tabla As String, valores As String, argumento3 As String, argumento4 As Boolean, argumento5 As String) As Integer
            Dim campos As New List(Of String)
            Dim datos As New List(Of Object)
            SepararValores(valores, campos, datos)
            Dim marcas As String = String.Join(",", campos.ConvertAll(Function(c) "?"))
            Return GrabacionBD("INSERT INTO " & tabla & " (" & String.Join(",", campos) & ") VALUES (" & marcas & ")", datos.ToArray())
        End Function

        ''' <summary>Updates the rows that meet condicion with the "campo=valor," pairs of valores.</summary>
        Public Function Update_BD_Local(tabla As String, valores As String, argumento3 As String, argumento4 As Boolean, condicion As String) As Integer
            Dim campos As New List(Of String)
            Dim datos As New List(Of Object)
            SepararValores(valores, campos, datos)
            Return GrabacionBD("UPDATE " & tabla & " SET " & String.Join(",", campos.ConvertAll(Function(c) c & "=?")) & " WHERE " & condicion, datos.ToArray())
        End Function

        ' A comma ends a pair only where the next field name and its = follow, so a value may hold commas.
        Private Shared Sub SepararValores(valores As String, campos As List(Of String), datos As List(Of Object))
            If valores.EndsWith(",") Then valores = valores.Substring(0, valores.Length - 1)
            For Each par As String In Regex.Split(valores, ",(?=\s*\w+=)")
                Dim igual As Integer = par.IndexOf("="c)
                campos.Add(par.Substring(0, igual).Trim())
                datos.Add(par.Substring(igual + 1))
            Next
        End Sub

        Private Function Comando(sql As String, valores() As Object) As OleDbCommand
            If _conexion.State <> ConnectionState.Open Then _conexion.Open()
            Dim orden As New OleDbCommand(sql, _conexion)
            For Each valor As Object In valores
                orden.Parameters.AddWithValue("?", valor)
            Next
            Return orden
        End Function
    End Class

End Namespace
