' Backs up and restores either an Access database file or a SQL Server database. The global
' myDatabasetype picks the mode at load, and the tab for the other mode is removed. For SQL
' Server, loading connects to Master and fills ComboServer from sysservers. Choosing a server
' reopens that connection and fills ComboDatabase, and the backup and restore buttons then send
' BACKUP or RESTORE statements over the connection held in BackupConSQLServer. For Access, backup
' copies the file to a chosen path, while restore copies a chosen file into the source folder
' under a date-stamped name and leaves the source file in place.
Imports System.Data.SqlClient
Imports System.IO
Public Class Frm_backup
    ''' <summary>
    ''' Held open between calls: ConnectSQLServer opens it, SQLServerConnection closes and reopens
    ''' it, and Query runs BACKUP and RESTORE on it.
    ''' </summary>
    Dim BackupConSQLServer As SqlConnection
    Dim BackupCmdSQLServer As SqlCommand
    Dim BackupDrSQLServer As SqlDataReader
    Dim mErrorMsg As String = "Can not connect database ! "
    Dim mServerName As String = ""
    Dim mDBName As String = ""
    Dim mUsername As String = ""
    Dim mPassword As String = ""
    ''' <summary>
    ''' Built once by ConnectSQLServer and reused unchanged by SQLServerConnection, so the database
    ''' list is read with the same server and credentials as the load step.
    ''' </summary>
    Dim mStrConn As String = ""
    Private Sub Frm_backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If myDatabasetype = 0 Then
            LabelDbtype.Text = "MS Access"
            TabControl.TabPages.Remove(TabPage2)
            ' The Access file path is the text of myStrConn from character 47 to the end; the
            ' trimmed length only has to reach past the last character.
            Dim count As Integer = Trim(myStrConn).Length
            LbSrcFile.Text = Mid(myStrConn, 47, count)
            LabelRestore.Visible = False
            LbRestoreFile.Text = ""
        End If
        If myDatabasetype = 1 Then
            '--- login to SQL Server ---
            LabelDbtype.Text = "MS SQL Server"
            TabControl.TabPages.Remove(TabPage1)
            ' The value "SQL" means the local server with Windows authentication; any other value
            ' takes the server and credentials from DatabaseOption.txt.
            If mySQLServerVersion = "SQL" Then
                ConnectSQLServer("(local)")
            Else
                ReadDataOption()
                ConnectSQLServer(mServerName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads server name, database name, user and password from the third to sixth lines of
    ''' DatabaseOption.txt beside the executable; the fields are cleared first, so a missing or
    ''' shorter file leaves them empty.
    ''' </summary>
    Private Sub ReadDataOption()
        Dim filepath As String = Application.StartupPath & "\DatabaseOption.txt"
        mServerName = ""
        mDBName = ""
        mUsername = ""
        mPassword = ""
        If Not System.IO.File.Exists(filepath) Then Exit Sub

        Using sr As StreamReader = File.OpenText(filepath)
            Dim n As Integer = 0
            Dim s As String

            s = sr.ReadLine()
            While Not s Is Nothing
                ' n counts from zero, so n = 2 is the third line.
                If n = 2 Then mServerName = s
                If n = 3 Then mDBName = s
                If n = 4 Then mUsername = s
                If n = 5 Then mPassword = s
                s = sr.ReadLine()
                n += 1
            End While
            sr.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Connects to Master on the given server and adds the third column of each sysservers row
    ''' whose product is SQL Server to ComboServer. Any failure shows mErrorMsg plus the exception
    ''' text and leaves the combo as it was.
    ''' </summary>
    Sub ConnectSQLServer(ByVal str As String)
        Try
            If mySQLServerVersion = "SQL" Then
                mStrConn = "Data Source=" & str & ";Database=Master;integrated security=SSPI;"
            Else
                mStrConn = "Data Source=" & str & ";Initial Catalog=Master;"
                ' User ID and Password come from ReadDataOption; if the file was missing they are
                ' empty strings.
                mStrConn = mStrConn & "Persist Security Info=True;User ID=" & mUsername & ";Password=" & mPassword
            End If
            BackupConSQLServer = New SqlConnection(mStrConn)
            BackupConSQLServer.Open()
            BackupCmdSQLServer = New SqlCommand("select *  from sysservers  where srvproduct='SQL Server'", BackupConSQLServer)
            BackupDrSQLServer = BackupCmdSQLServer.ExecuteReader()
            While BackupDrSQLServer.Read
                ComboServer.Items.Add(BackupDrSQLServer(2))
            End While
            BackupDrSQLServer.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    Private Sub ComboServer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboServer.SelectedIndexChanged
        SQLServerConnection()
    End Sub
    ''' <summary>
    ''' Replaces the open connection with a fresh one built from mStrConn and refills ComboDatabase
    ''' with the first column of sysdatabases. Exceptions are not caught inside this method.
    ''' </summary>
    Sub SQLServerConnection()
        If BackupConSQLServer IsNot Nothing Then BackupConSQLServer.Close()
        BackupConSQLServer = New SqlConnection(mStrConn)
        BackupConSQLServer.Open()
        ComboDatabase.Items.Clear()
        BackupCmdSQLServer = New SqlCommand("select * from sysdatabases", BackupConSQLServer)
        BackupDrSQLServer = BackupCmdSQLServer.ExecuteReader()
        While BackupDrSQLServer.Read()
            ComboDatabase.Items.Add(BackupDrSQLServer(0))
        End While
        BackupDrSQLServer.Close()
    End Sub
    Private Sub BtnSQLServerBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSQLServerBackup.Click
        ProcessData("Backup")
    End Sub
    Private Sub BtnSQLServerRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSQLServerRestore.Click
        ProcessData("Restore")
    End Sub
    ''' <summary>
    ''' Shared by both SQL buttons; str picks the branch, and any other value only builds the date
    ''' stamp and checks the combos.
    ''' </summary>
    Sub ProcessData(ByVal str As String)
        Dim Y As String = Now.Year
        Dim M As String = ""
        Dim D As String = ""
        ' Trim turns the month number into text so its length can be tested, so month 3 becomes
        ' "03" and month 11 stays "11"; with day 12 the stamp ends in 0312.
        If Trim(Now.Month).Length = 1 Then
            M = "0" & Now.Month
        Else
            M = Now.Month
        End If
        If Trim(Now.Day).Length = 1 Then
            D = "0" & Now.Day
        Else
            D = Now.Day
        End If
        Dim strPath As String = ""
        ' Both names must be chosen before any dialog opens.
        If ComboServer.Text = "" Or ComboDatabase.Text = "" Then
            MessageBox.Show("Please check Server Name & Database Name ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If str = "Backup" Then
            ' The default file name is the database name followed by the YYYYMMDD stamp.
            SaveFileDialog.FileName = ComboDatabase.Text & Y & M & D
            SaveFileDialog.Filter = "Backup files (*.bak)|*.bak"
            SaveFileDialog.FilterIndex = 1
            If SaveFileDialog.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            strPath = SaveFileDialog.FileName
            If Trim(strPath).Length = 0 Then Exit Sub
            ' The progress display starts before the statement runs; Query hides it only if the
            ' statement throws, and otherwise TimerSQLServer finishes it.
            TimerSQLServer.Enabled = True
            GroupBox1.Visible = True
            ProgressBarSQLServer.Visible = True
            ' Doubling ] keeps the database name inside its brackets, and doubling ' keeps the
            ' path inside the quoted literal.
            Query("backup database [" & ComboDatabase.Text.Replace("]", "]]") & "] to disk='" & strPath.Replace("'", "''") & "'")
        ElseIf str = "Restore" Then
            ' Cleared first so a cancelled dialog leaves an empty name, which the check below
            ' turns into an early exit.
            OpenFileDialog.FileName = ""
            OpenFileDialog.Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
            OpenFileDialog.FilterIndex = 1
            OpenFileDialog.ShowDialog()
            strPath = OpenFileDialog.FileName
            If Trim(strPath).Length = 0 Then Exit Sub
            TimerSQLServer.Enabled = True
            GroupBox1.Visible = True
            ProgressBarSQLServer.Visible = True
            ' The connection is on Master, so this session is not using the database being
            ' restored. WITH REPLACE overwrites it under the same name without dropping it first.
            Query("RESTORE DATABASE [" & ComboDatabase.Text.Replace("]", "]]") & "] FROM disk='" & OpenFileDialog.FileName.Replace("'", "''") & "' WITH REPLACE")
        End If
    End Sub
    Public Sub Query(ByVal que As String)
        ' Errors from the statement are shown and stop the progress display; nothing is returned to the caller.
        Try
            BackupCmdSQLServer = New SqlCommand(que, BackupConSQLServer)
            BackupCmdSQLServer.ExecuteNonQuery()
        Catch ex As Exception
            TimerSQLServer.Enabled = False
            GroupBox1.Visible = False
            ProgressBarSQLServer.Visible = False
            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub TimerSQLServer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSQLServer.Tick
        ' The bar steps by 5 per tick, so from 0 it reaches 100 after 20 ticks; the timer then
        ' stops and the completion message appears. The count is not tied to how far the statement
        ' has run.
        If ProgressBarSQLServer.Value = 100 Then
            TimerSQLServer.Enabled = False
            MessageBox.Show("Process Complete Successfully ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GroupBox1.Visible = False
            ProgressBarSQLServer.Visible = False
        Else
            ProgressBarSQLServer.Value = ProgressBarSQLServer.Value + 5
        End If
    End Sub

    Private Sub BtnSQLServerExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSQLServerExit.Click
        Me.Close()
    End Sub
    Private Sub BtnAccessExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAccessExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the Access file named in LbSrcFile to a path chosen in the save dialog, which
    ''' defaults to Backup plus the date stamp, and first clears any earlier restore result shown on
    ''' the form.
    ''' </summary>
    Private Sub BtnAccessBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAccessBackup.Click
        Try
            If LbSrcFile.Text.Length = 0 Then
                MessageBox.Show("Not found database file !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            LabelRestore.Visible = False
            LbRestoreFile.Text = ""

            Dim Y As String = Now.Year
            Dim M As String = ""
            Dim D As String = ""
            If Trim(Now.Month).Length = 1 Then
                M = "0" & Now.Month
            Else
                M = Now.Month
            End If
            If Trim(Now.Day).Length = 1 Then
                D = "0" & Now.Day
            Else
                D = Now.Day
            End If

            Dim FileName As String = LbSrcFile.Text
            Dim strPathTo As String = ""

            SaveFileDialog.FileName = "Backup" & Y & M & D
            SaveFileDialog.Filter = "Database files (*.mdb)|*.mdb"
            SaveFileDialog.FilterIndex = 1
            If SaveFileDialog.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            strPathTo = SaveFileDialog.FileName
            If Trim(strPathTo).Length = 0 Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            ' This CopyFile overload does not overwrite, so an existing target raises an exception
            ' that the Catch shows before resetting the cursor.
            My.Computer.FileSystem.CopyFile(FileName, strPathTo)
            Cursor.Current = Cursors.Default
            MessageBox.Show("Process Complete Successfully ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Copies a chosen .mdb into the folder of the source file, then renames the copy to the source
    ''' name plus -R and the date stamp. The source file is not replaced, and the new path is shown
    ''' in LbRestoreFile.
    ''' </summary>
    Private Sub BtnAccessRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAccessRestore.Click
        Try
            ' Trim turns the length into text, so this exits silently when no source file path is
            ' known.
            If Trim(LbSrcFile.Text.Length) = 0 Then Exit Sub
            Dim Y As String = Now.Year
            Dim M As String = ""
            Dim D As String = ""
            If Trim(Now.Month).Length = 1 Then
                M = "0" & Now.Month
            Else
                M = Now.Month
            End If
            If Trim(Now.Day).Length = 1 Then
                D = "0" & Now.Day
            Else
                D = Now.Day
            End If

            OpenFileDialog.FileName = ""
            OpenFileDialog.Filter = "Database files (*.mdb)|*.mdb"
            OpenFileDialog.FilterIndex = 1
            OpenFileDialog.ShowDialog()
            Dim FileName As String = ""
            Dim strPathNext As String = "", strPathNext2 As String = ""
            FileName = OpenFileDialog.FileName
            If Trim(FileName).Length = 0 Then Exit Sub
            Dim chrPos As Integer = 0
            Dim Count As Integer = 0
            Dim i As Integer = 0
            Dim FileNext As String = ""
            Count = Trim(FileName).Length
            ' Counts backslashes so the next loop knows which one is last.
            For j = 1 To Count
                If Mid(FileName, j, 1) = "\" Then
                    chrPos = chrPos + 1
                End If
            Next
            ' While chrPos equals i, each pass moves FileNext forward, and the final such pass is
            ' the character just before the last backslash, so j + 2 lands just after it. For
            ' C:\a\b.mdb, i is 1, the last such j is 4, and FileNext becomes b.mdb.
            i = chrPos - 1
            chrPos = 0
            For j = 1 To Count
                If Mid(FileName, j, 1) = "\" Then
                    chrPos = chrPos + 1
                End If
                If chrPos = i Then
                    FileNext = Mid(FileName, j + 2, Count)
                End If
            Next

            Dim strPath As String = LbSrcFile.Text
            Dim Src_Database As String = ""
            Count = Trim(strPath).Length
            chrPos = 0
            i = 0

            For j = 1 To Count
                If Mid(strPath, j, 1) = "\" Then
                    chrPos = chrPos + 1
                End If
            Next
            i = chrPos - 1
            chrPos = 0
            For j = 1 To Count
                If Mid(strPath, j, 1) = "\" Then
                    chrPos = chrPos + 1
                End If
                ' The same scan on the source path; strPathNext keeps everything up to and
                ' including the last backslash, so C:\a\b.mdb yields C:\a\ and b.mdb.
                If chrPos = i Then
                    Src_Database = Mid(strPath, j + 2, Count)
                    strPathNext = Mid(strPath, 1, j + 1)
                End If
            Next
            Count = Trim(Src_Database).Length
            ' Drops the last four characters, the .mdb extension, leaving b in the example.
            Src_Database = Mid(Src_Database, 1, Count - 4)
            strPathNext2 = strPathNext & FileNext
            Count = Trim(FileNext).Length
            FileNext = Mid(FileNext, 1, Count - 4)
            Cursor.Current = Cursors.WaitCursor
            ' The copy first keeps the chosen file's own name inside the source folder. RenameFile
            ' takes only a new name, not a path, so the renamed file stays in that folder as
            ' b-RYYYYMMDD.mdb.
            My.Computer.FileSystem.CopyFile(FileName, strPathNext2)
            My.Computer.FileSystem.RenameFile _
                   (strPathNext2, Src_Database & "-R" & Y & M & D & ".mdb")
            Cursor.Current = Cursors.Default
            LabelRestore.Visible = True
            ' Built from the same parts as the rename, so it matches the file's final location.
            LbRestoreFile.Text = strPathNext & Src_Database & "-R" & Y & M & D & ".mdb"

            MessageBox.Show("Process Complete Successfully ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Cursor.Current = Cursors.Default
        End Try

    End Sub

End Class
