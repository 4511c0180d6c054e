Imports System.Data.OleDb
Imports System.IO
Imports UtilidadesNet

''' <summary>Databases made for a test from the schema in datos/, in a folder of its own.</summary>
Public Module BasesDatosPrueba

    ''' <summary>The checkout's top folder, the one that holds datos/.</summary>
    Public Function Raiz() As String
        Dim carpeta As String = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(carpeta, "datos"))
            carpeta = Path.GetDirectoryName(carpeta.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Return carpeta
    End Function

    Public Function CarpetaNueva() As String
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), "prueba_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(carpeta)
        Return carpeta
    End Function

    ''' <summary>Makes carpeta/archivo from datos/esquema and returns a closed connection to it.</summary>
    Public Function CrearBD(carpeta As String, archivo As String, esquema As String) As OleDbConnection
        Dim ruta As String = Path.Combine(carpeta, archivo)
        File.WriteAllBytes(ruta, New Byte() {})
        ' Written with a backslash, as the programs write their paths.
        Dim conexion As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & carpeta & "\" & archivo)
        Grabar(conexion, File.ReadAllText(Path.Combine(Raiz(), "datos", esquema)))
        conexion.Close()
        Return conexion
    End Function

    Public Function Grabar(conexion As OleDbConnection, sql As String, ParamArray valores() As Object) As Integer
        Return New ConexionNet(conexion).GrabacionBD(sql, valores)
    End Function

    Public Function Leer(conexion As OleDbConnection, sql As String, ParamArray valores() As Object) As Object
        Dim lector As DataTableReader = New ConexionNet(conexion).ConsultaBD_DataTableReader(sql, valores)
        If lector.Read() Then Return lector(0)
        Return Nothing
    End Function

    ''' <summary>Calls a member that the class keeps private.</summary>
    Public Function Llamar(objeto As Object, nombre As String, ParamArray argumentos() As Object) As Object
        Return objeto.GetType().GetMethod(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(objeto, argumentos)
    End Function

    ''' <summary>Starts a built program with mono from a copy of its folder with fresh databases, and says whether it is still up after some seconds.</summary>
    Public Function SigueArrancado(programa As String, argumentos As String, bases As String()) As Boolean
        Dim carpeta As String = CarpetaNueva()
        For Each archivo As String In Directory.GetFiles(Path.GetDirectoryName(programa))
            If Not archivo.EndsWith(".accdb") AndAlso Not archivo.EndsWith(".mdb") Then File.Copy(archivo, Path.Combine(carpeta, Path.GetFileName(archivo)))
        Next
        For Each base As String In bases
            CrearBD(carpeta, base, Path.GetFileNameWithoutExtension(base) & ".sql")
        Next
        Dim proceso As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(carpeta, Path.GetFileName(programa)) & """ " & argumentos) With {.UseShellExecute = False})
        Dim terminado As Boolean = proceso.WaitForExit(8000)
        If Not terminado Then proceso.Kill()
        Return Not terminado
    End Function

    Public Function Programa(parte As String, nombre As String) As String
        Return Directory.GetFiles(Path.Combine(Raiz(), parte, "src", "bin"), nombre, SearchOption.AllDirectories)(0)
    End Function

End Module
