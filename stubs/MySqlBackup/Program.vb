' Stand-in for the outside MySqlBackup.exe: dumps the program's MySQL database through mariadb-dump (or mysqldump) into the Backup folder.
Imports System.Diagnostics

Module Program

    ''' <summary>
    ''' Takes the connection from DatabaseOption.txt of the program folder (the parent of this Backup
    ''' folder): line 3 server, 4 database, 5 user, 6 password; the port is 3306 as in the program.
    ''' Writes Backup\&lt;database&gt;-yyyyMMddHHmmss.sql. Returns 0 on success, 1 on any failure.
    ''' </summary>
    Function Main() As Integer
        Try
            ' Started as "<program dir>\Backup\MySqlBackup.exe"; under Mono the backslashes stay in the path.
            Dim backupDir As String = Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, Path.DirectorySeparatorChar))
            Dim lines As String() = File.ReadAllLines(Path.Combine(Path.GetDirectoryName(backupDir), "DatabaseOption.txt"))
            Dim line = Function(i As Integer) If(i < lines.Length, lines(i), "")
            Dim target As String = Path.Combine(backupDir, line(3) & "-" & Now.ToString("yyyyMMddHHmmss") & ".sql")
            Dim args As String = String.Format("--protocol=TCP --host=""{0}"" --port=3306 --user=""{1}"" --single-transaction --routines --result-file=""{2}"" ""{3}""", line(2), line(4), target, line(3))
            For Each tool As String In {"mariadb-dump", "mysqldump"}
                Dim info As New ProcessStartInfo(tool, args) With {.UseShellExecute = False, .RedirectStandardError = True}
                info.EnvironmentVariables("MYSQL_PWD") = line(5)
                Dim p As Process
                Try
                    p = Process.Start(info)
                Catch ex As ComponentModel.Win32Exception
                    Continue For ' tool not installed: try the next one
                End Try
                Dim errText As String = p.StandardError.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode <> 0 Then
                    If File.Exists(target) Then File.Delete(target)
                    Throw New Exception(tool & " failed: " & errText.Trim())
                End If
                Console.WriteLine("Backup written: " & target)
                Return 0
            Next
            Throw New FileNotFoundException("Neither mariadb-dump nor mysqldump was found.")
        Catch ex As Exception
            Console.Error.WriteLine("Backup failed: " & ex.Message)
            Return 1
        End Try
    End Function

End Module
