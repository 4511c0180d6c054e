' Stand-in for System.Data.OleDb, compiled into each part when not building on Windows: Mono has
' no OLE DB, so the Access files (.accdb, .mdb) are SQLite files here, and these classes hand the
' work to Mono.Data.Sqlite. Only the members that the suite calls are present.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend Sqlite As SqliteConnection
        Private ReadOnly _cadena As String

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(FuncionNow))
            SqliteFunction.RegisterFunction(GetType(FuncionDateSerial))
        End Sub

        Public Sub New(cadena As String)
            _cadena = cadena
        End Sub

        Public ReadOnly Property ConnectionString As String
            Get
                Return _cadena
            End Get
        End Property

        ''' <summary>The Data Source of the connection string, with Windows backslashes turned into this machine's slashes.</summary>
        Public ReadOnly Property DataSource As String
            Get
                Dim partes As New DbConnectionStringBuilder() With {.ConnectionString = _cadena}
                Dim origen As Object = Nothing
                If partes.TryGetValue("Data Source", origen) Then Return CStr(origen).Replace("\", "/")
                Return ""
            End Get
        End Property

        ''' <summary>An Access file has no catalog: its name is empty, as OLE DB gives it.</summary>
        Public ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                If Sqlite Is Nothing Then Return ConnectionState.Closed
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Dim ruta As String = DataSource
            If ruta.StartsWith("|DataDirectory|", StringComparison.OrdinalIgnoreCase) Then
                Dim carpeta As Object = AppDomain.CurrentDomain.GetData("DataDirectory")
                If carpeta Is Nothing Then carpeta = AppDomain.CurrentDomain.BaseDirectory
                ruta = IO.Path.Combine(CStr(carpeta), ruta.Substring("|DataDirectory|".Length).TrimStart("/"c))
            End If
            If Not IO.File.Exists(ruta) Then Throw New IO.FileNotFoundException("No se encuentra la base de datos " & ruta, ruta)
            ' WAL lets one connection write while another one has a reader open on the same file.
            Sqlite = New SqliteConnection("Data Source=" & ruta & ";Journal Mode=WAL;Default Timeout=30")
            Sqlite.Open()
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Friend Sqlite As New SqliteCommand()
        Private ReadOnly _parametros As New OleDbParameterCollection(Me)

        Public Sub New()
        End Sub

        Public Sub New(sql As String, conexion As OleDbConnection)
            Sqlite.CommandText = sql
            Sqlite.Connection = conexion.Sqlite
        End Sub

        Public ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parametros
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return Sqlite.ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Sqlite.ExecuteReader())
        End Function

        Public Sub Dispose()
            Sqlite.Dispose()
        End Sub
    End Class

    ''' <summary>Positional parameters, as OLE DB takes them for each ? in the SQL.</summary>
    Public Class OleDbParameterCollection
        Private ReadOnly _comando As OleDbCommand

        Friend Sub New(comando As OleDbCommand)
            _comando = comando
        End Sub

        Public Sub AddWithValue(nombre As String, valor As Object)
            _comando.Sqlite.Parameters.Add(New SqliteParameter() With {.Value = valor})
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly _lector As SqliteDataReader

        Friend Sub New(lector As SqliteDataReader)
            _lector = lector
        End Sub

        Public Function Read() As Boolean
            Return _lector.Read()
        End Function

        Default Public ReadOnly Property Item(columna As String) As Object
            Get
                Return _lector(columna)
            End Get
        End Property

        Public Sub Close()
            _lector.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly _comando As OleDbCommand

        Public Sub New(comando As OleDbCommand)
            _comando = comando
        End Sub

        Public Function Fill(tabla As DataTable) As Integer
            Using adaptador As New SqliteDataAdapter(_comando.Sqlite)
                Return adaptador.Fill(tabla)
            End Using
        End Function
    End Class

    ''' <summary>Access's Now(): the current date and time.</summary>
    <SqliteFunction(Name:="Now", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionNow
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Return DateTime.Now
        End Function
    End Class

    ''' <summary>
    ''' Access's DateSerial(year, month, day): years 0 to 29 are 2000 to 2029 and 30 to 99 are 1930 to
    ''' 1999; a month or day out of range counts on from the year or month, so DateSerial(0,0,0) is
    ''' 30/11/1999.
    ''' </summary>
    <SqliteFunction(Name:="DateSerial", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionDateSerial
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Dim anio As Integer = CInt(args(0))
            If anio >= 0 And anio < 30 Then
                anio += 2000
            ElseIf anio >= 30 And anio < 100 Then
                anio += 1900
            End If
            Return New DateTime(anio, 1, 1).AddMonths(CInt(args(1)) - 1).AddDays(CInt(args(2)) - 1)
        End Function
    End Class

End Namespace
