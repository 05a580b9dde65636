' Backs up and restores the MySQL database by running the mysqldump and mysql command-line tools
' as child processes. The connection object supplies the host, port, user, password and database
' name, and ArgumentoLinea quotes each value so it reaches the tool as a single argument. The tool
' folder is the server's @@basedir, read through the same connection, which the lookup functions
' open and close themselves.
Imports MySql.Data.MySqlClient

Public Class clsExportar
    Private objSql As clsConexionABaseDeDatos

    Public Sub New(Sql As clsConexionABaseDeDatos)
        objSql = Sql
    End Sub

    Public Function ObtenerRutaRespaldo() As String
        Dim strQuery As String = "Select RutaRespaldo as dato from setup where setupID = 'CSM'"
        Dim strResult As String = ""

        If objSql.ConectarBD Then
            strResult = objSql.ConsultarUnDato(strQuery)
            objSql.CerrarBD()
        End If

        Return strResult
    End Function


    Public Function ObtenerRutaMySQL() As String
        Dim strQuery As String = ""
        Dim strResult As String = ""
        strQuery = ""
        If objSql.ConectarBD Then
            ' @@basedir is the server's install folder. bin\ is appended to it directly, so the
            ' value must end with a path separator for the executable path to be right.
            strQuery = "Select @@basedir as dato"
            strResult = objSql.ConsultarUnDato(strQuery)
            objSql.CerrarBD()


        End If
        Return strResult

    End Function

    Public Sub RealizarRespaldos(strRutaRespaldo As String, strMySQL As String)
        ' Swaps long folder names in the install path for their short forms. On 64-bit systems the
        ' x86 program folder and the server folder change; on 32-bit systems only the program
        ' folder changes. The product folder changes in every case.
        If Environment.Is64BitOperatingSystem Then
            strMySQL = strMySQL.Replace("Program Files (x86)", "PROGRA~2")
            strMySQL = strMySQL.Replace("MySQL Server 5.7", "MYSQLS~1.7")
        Else
            strMySQL = strMySQL.Replace("Program Files (x86)", "PROGRA~1")
        End If
        strMySQL = strMySQL.Replace("CarService Manager", "CARSER~1")

        Dim strParam As String = ""
        ' --databases makes the dump carry its own database creation and selection statements,
        ' which is what lets RealizarRecuperacionBD replay it without naming a database. The file
        ' name carries a day-month-year stamp, so two backups made on the same day write to the
        ' same file.
        strParam = ArgumentoLinea("-h" & objSql.getServidor) & " " & ArgumentoLinea("-P" & objSql.Puerto) & " " & ArgumentoLinea("-u" & objSql.getUsuario) & " " & ArgumentoLinea("-p" & objSql.getPassword) & "  --opt --routines  --databases " & ArgumentoLinea(objSql.getBaseDeDatos) & " -r " & ArgumentoLinea(strRutaRespaldo & "\" & "RespaldoCSM_" & Now.ToString("ddMMyyy") & ".sql")
        Dim proceso As New Process
        proceso.StartInfo.UseShellExecute = False
        proceso.StartInfo.WorkingDirectory = strMySQL & "bin\"
        proceso.StartInfo.FileName = IO.Path.Combine(proceso.StartInfo.WorkingDirectory, "mysqldump.exe")
        proceso.StartInfo.Arguments = strParam
        proceso.StartInfo.CreateNoWindow = True
        proceso.Start()
        ' Blocks the calling thread until mysqldump exits. A non-zero exit code is raised as an error.
        proceso.WaitForExit()
        Dim codigo As Integer = proceso.ExitCode
        proceso.Close()
        If codigo <> 0 Then Throw New Exception("mysqldump terminó con el código " & codigo)
    End Sub

    ''' <summary>
    ''' Quotes one value for a Windows command line. The value is wrapped in double quotes, each
    ''' embedded quote is escaped, and backslashes are doubled only where a quote follows them.
    ''' Example: a\"b has one backslash before the quote, so three backslashes and the quote are
    ''' written, giving "a\\\"b". C:\dir\ ends with one pending backslash, which is doubled before
    ''' the closing quote, giving "C:\dir\\". An empty value gives "".
    ''' </summary>
    Private Shared Function ArgumentoLinea(valor As String) As String
        Dim sb As New System.Text.StringBuilder("""")
        Dim barras As Integer = 0
        For Each c As Char In valor
            If c = "\"c Then
                barras += 1
            ElseIf c = """"c Then
                sb.Append("\"c, barras * 2 + 1)
                sb.Append(c)
                barras = 0
            Else
                sb.Append("\"c, barras)
                sb.Append(c)
                barras = 0
            End If
        Next
        sb.Append("\"c, barras * 2)
        sb.Append(""""c)
        Return sb.ToString()
    End Function

    Public Sub RealizarRecuperacionBD(strRutaArchivo As String)
        Dim strParam As String, strRuta As String = ""
        strRuta = ObtenerRutaMySQL()

        strParam = ArgumentoLinea("-h" & objSql.getServidor) & " " & ArgumentoLinea("-P" & objSql.Puerto) & " " & ArgumentoLinea("-u" & objSql.getUsuario) & " " & ArgumentoLinea("-p" & objSql.getPassword)
        Dim proceso As New Process
        proceso.StartInfo.UseShellExecute = False
        proceso.StartInfo.WorkingDirectory = strRuta & "bin\"
        proceso.StartInfo.FileName = IO.Path.Combine(proceso.StartInfo.WorkingDirectory, "mysql.exe")
        proceso.StartInfo.Arguments = strParam
        proceso.StartInfo.CreateNoWindow = True
        proceso.StartInfo.RedirectStandardInput = True
        proceso.Start()
        Dim entrada As IO.StreamWriter = proceso.StandardInput
        Try
            ' Copies the file's raw bytes into the stream beneath the writer, so the dump is not
            ' re-encoded. The Flush then pushes out anything the writer still holds.
            Using archivo As IO.FileStream = IO.File.OpenRead(strRutaArchivo)
                archivo.CopyTo(entrada.BaseStream)
            End Using
            entrada.Flush()
        Catch
            Try
                entrada.Close()
            Finally
                proceso.Close()
            End Try
            Throw
        End Try
        ' Closing standard input is what tells mysql the script has ended; without it, mysql would
        ' keep waiting for input and WaitForExit would not return.
        entrada.Close()
        proceso.WaitForExit()
        Dim codigo As Integer = proceso.ExitCode
        proceso.Close()
        If codigo <> 0 Then Throw New Exception("mysql terminó con el código " & codigo)
    End Sub


End Class
