' Lets the user choose an Access, SQL Server or MySQL database, edit its connection details, test
' a connection and save the settings. On load the form reads a nine-line DatabaseOption.txt from
' the program folder into its controls and into myDatabasetype, then shows only the controls for
' that database type. Connect builds a provider-specific connection string from the controls,
' opens and closes myConn as a test, reports the result on Frm_main, and may then show the login
' dialog. Save writes the controls back in the same line order the reader expects, so
' ReadDataOption and BtnSave_Click must change together. Find host pings the entered server and
' replaces it with the replying address.
Imports System.Net.NetworkInformation
Imports System.Data.SqlClient

Public Class Frm_datalogin
    ''' <summary>
    ''' These messages start in Thai; SetLanguage swaps four of them for English when myLanguage is
    ''' not "TH", and mWarningMsg keeps its Thai text in both cases.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mConnectMsg As String = "ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! "
    Private mWarningMsg As String = "กรุณาเลือกฐานข้อมูลที่ต้องการ !"
    Private mSaveoptionMsg As String = "บันทึก Database option เสร็จสมบรูณ์ ! "
    Private mIPErrorMsg As String = "ไม่พบ IP Address ของ  Server โปรดตรวจสอบ ! "
    Private Sub Frm_datalogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language must be set before the option file is read, and the file must be read
        ' before the branches below, because they act on the myDatabasetype value that
        ' ReadDataOption may set.
        SetLanguage()

        ReadDataOption()

        ' Only one of these three branches runs; if myDatabasetype holds any other value, the
        ' layout is left as designed.
        If myDatabasetype = 0 Then
            PictureBoxAccLogo.Visible = True
            PictureBoxSQLServerLogo.Visible = False
            PictureBoxMySQLLogo.Visible = False
            TxtServerName.Visible = False
            TxtDBName.Visible = False
            TxtUsername.Visible = False
            TxtPassword.Visible = False
            BtnFindhost.Visible = False

            PictureBoxSQL.SizeMode = PictureBoxSizeMode.StretchImage
            PictureBoxSQL.Width = 684
            PictureBoxSQL.Height = 379
            PictureBoxSQL.Visible = True
            CheckBoxAuthentication.Visible = False
            CheckBoxSQLVersion.Visible = False
            TabPage2.Text = "About program"

            TabControl.SelectedTab = TabPage1
        End If

        ' For SQL Server the authentication and version check boxes stay visible, because
        ' BtnConnect_Click and BtnSave_Click read them.
        If myDatabasetype = 1 Then
            PictureBoxAccLogo.Visible = False
            PictureBoxSQLServerLogo.Visible = True
            PictureBoxMySQLLogo.Visible = False
            TxtAccData.Visible = False
            BtnOpen.Visible = False
            BtnFindhost.Visible = True

            PictureBoxAccess.SizeMode = PictureBoxSizeMode.StretchImage
            PictureBoxAccess.Width = 684
            PictureBoxAccess.Height = 379
            PictureBoxAccess.Visible = True
            CheckBoxAuthentication.Visible = True
            CheckBoxSQLVersion.Visible = True
            TabPage1.Text = "About program"

            TabControl.SelectedTab = TabPage2
        End If

        If myDatabasetype = 2 Then
            PictureBoxAccLogo.Visible = False
            PictureBoxSQLServerLogo.Visible = False
            PictureBoxMySQLLogo.Visible = True
            TxtAccData.Visible = False
            BtnOpen.Visible = False
            BtnFindhost.Visible = True

            PictureBoxAccess.SizeMode = PictureBoxSizeMode.StretchImage
            PictureBoxAccess.Width = 684
            PictureBoxAccess.Height = 379
            PictureBoxAccess.Visible = True
            CheckBoxAuthentication.Visible = False
            CheckBoxSQLVersion.Visible = False
            TabPage1.Text = "About program"

            TabControl.SelectedTab = TabPage2
        End If

    End Sub

    '================================================================================
    Private Sub SetLanguage()
        ' Any language code other than "TH" falls through to English.
        If myLanguage = "TH" Then

            ToolTip.SetToolTip(BtnConnect, "ติดต่อกับฐานข้อมูล")
            ToolTip.SetToolTip(BtnSave, "บันทึก Database option")
            ToolTip.SetToolTip(BtnExit, "กลับสู่โปรแกรมหลัก")
            ToolTip.SetToolTip(BtnOpen, "เลือกแฟ้มข้อมูล")
            ToolTip.SetToolTip(BtnFindhost, "ค้นหา IP Address")
        Else

            ToolTip.SetToolTip(BtnConnect, "Connect database")
            ToolTip.SetToolTip(BtnSave, "Save database option")
            ToolTip.SetToolTip(BtnExit, "Exit to main program")
            ToolTip.SetToolTip(BtnOpen, "Open database file")
            ToolTip.SetToolTip(BtnFindhost, "Find  IP Address")

            mErrorMsg = "Error ! "
            mConnectMsg = "Can not connect database ! "
            mSaveoptionMsg = "Save database option complete ! "
            mIPErrorMsg = "Not found IP Address !"
        End If
    End Sub
    '================================================================================

    '==================================================================
    Private Sub ReadDataOption()
        Dim filepath As String
        Dim i As Int32
        Dim InputData As String

        ' The option file always sits in the program's startup folder, so reading and saving share
        ' one fixed path.
        filepath = Application.StartupPath & "\DatabaseOption.txt"

        ' Clearing first means that missing lines in a short or absent file leave these boxes
        ' empty, while the check boxes keep their designer state.
        TxtAccData.Text = ""
        TxtServerName.Text = ""
        TxtDBName.Text = ""
        TxtUsername.Text = ""
        TxtPassword.Text = ""

        ' With no file, myDatabasetype keeps whatever value it held before the form opened.
        If Not System.IO.File.Exists(filepath) Then
        Else
            Using reader As IO.StreamReader = System.IO.File.OpenText(filepath)
                i = 0
                InputData = reader.ReadLine
                Do Until InputData Is Nothing

                    If i = 0 Then
                        If InputData = "0" Then
                            LabelDbtype.Text = "MS Access"
                            myVersion = "SS"
                            TabControl.SelectedTab = TabPage1
                            myDatabasetype = 0
                        End If
                        If InputData = "1" Then
                            LabelDbtype.Text = "MS SQL Server"
                            myVersion = "NS"
                            TabControl.SelectedTab = TabPage2
                            TabPage2.Text = "SQL Server Database"
                            myDatabasetype = 1
                        End If
                        If InputData = "2" Then
                            LabelDbtype.Text = "MySQL"
                            myVersion = "NM"
                            TabControl.SelectedTab = TabPage2
                            TabPage2.Text = "MySQL Database"
                            myDatabasetype = 2
                        End If
                    End If

                    If i = 1 Then
                        TxtAccData.Text = InputData
                    End If

                    If i = 2 Then
                        TxtServerName.Text = InputData
                    End If

                    If i = 3 Then
                        TxtDBName.Text = InputData
                    End If


                    If i = 4 Then
                        TxtUsername.Text = InputData
                    End If

                    If i = 5 Then
                        TxtPassword.Text = InputData
                    End If

                    If i = 6 Then
                        If InputData = "0" Then
                            CheckBoxAuto.Checked = False
                        Else
                            CheckBoxAuto.Checked = True
                        End If
                    End If

                    If i = 7 Then
                        If InputData = "S" Then
                            CheckBoxAuthentication.Checked = False
                        Else
                            CheckBoxAuthentication.Checked = True
                        End If
                    End If

                    If i = 8 Then
                        If InputData = "SQL" Then
                            CheckBoxSQLVersion.Checked = False
                        Else
                            CheckBoxSQLVersion.Checked = True
                        End If
                    End If

                    ' i counts the lines read, so lines after index 8 are read but ignored.
                    InputData = reader.ReadLine
                    i = i + 1
                Loop
                reader.Close()
            End Using
        End If
    End Sub
    '==================================================================

    '==================================================================
    Private Sub BtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpen.Click
        ' The filter picks the .mdb entry first, and browsing starts in the Data folder under the
        ' program folder.
        OpenFileDialog.Filter = "Access data files (*.mdb)|*.mdb|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        OpenFileDialog.InitialDirectory = Application.StartupPath & "\Data\"
        If OpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TxtAccData.Text = OpenFileDialog.FileName
        End If
    End Sub
    '==================================================================

    '==================================================================
    Private Sub BtnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConnect.Click
        Dim i, j As Int32

        ' myConn gets a new object of the provider class matching the type; with any other type it
        ' keeps its old object.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        ' The trimmed server name is written back to the box, so a later save stores it trimmed.
        TxtServerName.Text = TxtServerName.Text.Trim()
        If myDatabasetype = 0 Then

            If TxtAccData.Text = "" Then

                MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & TxtAccData.Text
        End If

        ' With SQL Server authentication (box unchecked), j becomes 1 when the server text starts
        ' with a digit or its fifth character is a colon.
        If myDatabasetype = 1 Then
            If CheckBoxAuthentication.Checked = False Then
                j = 0
                For i = 0 To 9
                    If Mid(TxtServerName.Text, 1, 1) = CType(i, String) Then
                        j = 1
                    End If
                Next i
                If Mid(TxtServerName.Text, 5, 1) = ":" Then
                    j = 1
                End If
                If j = 0 Then
                    myStrConn = "Data Source=" & TxtServerName.Text & ";Initial Catalog=" & TxtDBName.Text & ";"
                    myStrConn = myStrConn & "Persist Security Info=True;User ID=" & TxtUsername.Text & ";Password=" & TxtPassword.Text
                Else
                    ' For example, a server name of "5SRV" starts with "5", so j is 1 and the
                    ' string names TCP port 1433 with the DBMSSOCN network library; "MYPC" starts
                    ' with a letter and takes the plain form above.
                    myStrConn = "Data Source=" & TxtServerName.Text & ",1433" & ";Network Library=DBMSSOCN;"
                    myStrConn = myStrConn & "Initial Catalog=" & TxtDBName.Text & ";User ID=" & TxtUsername.Text & ";Password=" & TxtPassword.Text & ";"
                End If
            Else
                ' Windows authentication sends no user name or password, so those boxes are
                ' ignored here.
                myStrConn = "Data Source=" & TxtServerName.Text & ";"
                myStrConn = myStrConn & "Initial Catalog=" & TxtDBName.Text & ";"
                myStrConn = myStrConn & "integrated Security=SSPI;"
                myStrConn = myStrConn & "Persist Security info=False;"
                myStrConn = myStrConn & "Trusted_Connection=Yes;"
            End If
        End If

        ' MySQL always uses port 3306; only the server, database, user and password come from the
        ' form.
        If myDatabasetype = 2 Then
            myStrConn = "Server=" & TxtServerName.Text & ";Port=3306;Database=" & TxtDBName.Text & ";"
            myStrConn = myStrConn & "Uid=" & TxtUsername.Text & ";Pwd=" & TxtPassword.Text & ";"

        End If

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' A connection that is still open is closed first, because a connection's string can't
            ' be changed while it is open.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If

                .ConnectionString = myStrConn
                .Open()
            End With

            ' The open is only a test: myConn is closed again and keeps the tested connection
            ' string for later use.
            myConn.Close()

            PictureOn.Visible = True
            PictureOff.Visible = False
            LabelStatus.ForeColor = Color.Green
            LabelStatus.Text = "Connect Database OK !"
            Frm_main.DataStatus.ForeColor = Color.Green

            ' The prefix in the status text on Frm_main tells a live connection ("C-") from none
            ' ("N-").
            If myDatabasetype = 0 Then
                Frm_main.DataStatus.Text = "C-Database Status : Access Database [ " + TxtAccData.Text + " ]"
            End If

            If myDatabasetype = 1 Then
                Frm_main.DataStatus.Text = "C-Database Status : SQL Server [ Server Name : " + TxtServerName.Text + " ]  [ Database Name : " + TxtDBName.Text + " ]"
            End If

            If myDatabasetype = 2 Then
                Frm_main.DataStatus.Text = "C-Database Status : MySQL [ Server Name : " + TxtServerName.Text + " ]  [ Database Name : " + TxtDBName.Text + " ]"
            End If

            System.Windows.Forms.Cursor.Current = Cursors.Default

            ' The login dialog opens modally only when CheckForm reports no "Frm_login"; otherwise
            ' the form just closes.
            If CheckForm("Frm_login") = False Then
                Dim mfrmSelector As New Frm_login
                mfrmSelector.Location = New Point(129, 101)
                mfrmSelector.ShowDialog(Me)
                ' If myFormParameterStrA is empty once the dialog returns, the main form's
                ' TimerClose is started at 2000 ms; otherwise its text is shown as the user name.
                If myFormParameterStrA.Length = 0 Then
                    Frm_main.TimerClose.Interval = 2000
                    Frm_main.TimerClose.Enabled = True
                    Me.Close()
                Else
                    Frm_main.UserStatus.Text = "[ User Name : " + myFormParameterStrA + " ]"
                End If


            End If

            Me.Close()
        Catch
            LabelStatus.ForeColor = Color.Red
            LabelStatus.Text = "Can not Connect Database !"
            PictureOn.Visible = False
            PictureOff.Visible = True
            Frm_main.DataStatus.ForeColor = Color.Red
            Frm_main.UserStatus.Text = ""
            Frm_main.DataStatus.Text = "N-Database Status : No Connection"
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        ' This reset also covers the failure path, which skips the reset inside the Try.
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    '==================================================================

    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TabControl.SelectedTab = TabPage1
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TabControl.SelectedTab = TabPage2
    End Sub
    '===========================================================================
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim filepath As String

        Dim myDB As String = "0"
        Dim myAuto As String = "0"
        Dim myAu As String = "S"
        Dim mySQLv As String = "SQL"

        ' Each save fully replaces the file the loader reads.
        filepath = Application.StartupPath & "\DatabaseOption.txt"

        If CheckBoxAuto.Checked = False Then
            myAuto = "0"
        Else
            myAuto = "1"
        End If

        ' The type code comes from the label text set by ReadDataOption; if no text matches, "0"
        ' is written.
        If LabelDbtype.Text = "MS Access" Then
            myDB = "0"
        End If
        If LabelDbtype.Text = "MS SQL Server" Then
            myDB = "1"
        End If
        If LabelDbtype.Text = "MySQL" Then
            myDB = "2"
        End If

        If CheckBoxAuthentication.Checked = False Then
            myAu = "S"
        Else
            myAu = "W"
        End If

        ' Besides the file flag, this also updates mySQLServerVersion for the running program.
        If CheckBoxSQLVersion.Checked = False Then
            mySQLv = "SQL"
            mySQLServerVersion = "SQL"
        Else
            mySQLv = "EXP"
            mySQLServerVersion = "EXP"
        End If

        ' The nine lines follow the order ReadDataOption expects: type, Access path, server,
        ' database, user, password, auto, authentication, version.
        Using writer As IO.StreamWriter = System.IO.File.CreateText(filepath)
            writer.WriteLine(myDB)
            writer.WriteLine(TxtAccData.Text)
            writer.WriteLine(TxtServerName.Text)
            writer.WriteLine(TxtDBName.Text)
            writer.WriteLine(TxtUsername.Text)
            writer.WriteLine(TxtPassword.Text)
            writer.WriteLine(myAuto)
            writer.WriteLine(myAu)
            writer.WriteLine(mySQLv)
            writer.Close()
        End Using

        MessageBox.Show(mSaveoptionMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
    '===========================================================================

    '===========================================================================
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    '===========================================================================

    '===========================================================================
    Private Sub Frm_datalogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus to the next control and Up to the previous one; a form sees
        ' keys typed in its controls only when its KeyPreview is on.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        ' F9 closes the form, as BtnExit does.
        If e.KeyCode = Keys.F9 Then
            Close()
        End If
    End Sub
    '===========================================================================

    '===========================================================================
    Private Sub Frm_datalogin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marking the Enter character handled stops it from reaching the focused control after
        ' KeyDown has already moved focus.
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
        End If
    End Sub
    '===========================================================================

    Private Sub BtnFindhost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFindhost.Click
        Dim HostNameOrAddress As String
        HostNameOrAddress = TxtServerName.Text
        ' A blank or whitespace-only server name shows the not-found message without sending a
        ' ping.
        If Trim(HostNameOrAddress).Length > 0 Then
            GetPingMs(HostNameOrAddress)
        Else

            MessageBox.Show(mIPErrorMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub GetPingMs(ByRef hostNameOrAddress As String)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim ping As New Ping
        Try
            ' Ping.Send resolves a host name, so on success the box is overwritten with the
            ' address that replied; a resolve or send failure raises an exception and shows the
            ' message.
            TxtServerName.Text = ping.Send(hostNameOrAddress).Address.ToString
        Catch
            MessageBox.Show(mIPErrorMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The Finally block disposes the Ping and restores the cursor whether the ping worked
            ' or not.
            ping.Dispose()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
