' Handles the main window's startup and its menu and toolbar commands. A one-shot login timer
' reads a line-per-value settings file next to the executable and builds a connection string for
' one of three database kinds. It test-opens that connection, writes the outcome into DataStatus,
' and then shows the modal login dialog. The other handlers open child forms inside this MDI
' window. The data-entry, report, login and backup commands first require DataStatus not to begin
' with "N", then require OpenPermission to return "Y", then use CheckForm so a form is never
' opened twice. State is shared through members such as myDatabasetype, myStrConn, myConn and
' myFormParameterStrA.
Imports System.IO
Imports System.Management

Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Threading

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the startup sequence: read settings, build myStrConn, test the connection, report it in
    ''' DataStatus, then ask for a user login.
    ''' </summary>
    Private Sub TimerLogin_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLogin.Tick
        ' The timer is switched off before anything else so this runs once per enabling; otherwise
        ' it could tick again while the modal login dialog below is pumping messages.
        TimerLogin.Enabled = False
        Dim mLogin As Frm_login

        ' The file is read by position, one value per line: 0 database kind, 1 database file path,
        ' 2 server name, 3 database name, 4 user ID, 5 password, 6 connect flag, 7 SQL Server
        ' login type, 8 server version; missing lines leave the defaults set below.
        Dim myDatabaseCfgfile As String = Application.StartupPath & "\DatabaseOption.txt"

        Dim mPathA As String = ""
        Dim mServerName As String = ""
        Dim mDbName As String = ""
        Dim mUid As String = ""
        Dim mPwd As String = ""
        ' If the file has fewer than seven lines this stays empty, and because empty is not "0"
        ' the code below still goes on to connect.
        Dim mDBNo As String = ""
        Dim mSQLType As String = "S"

        ' With no settings file nothing happens at all: no connection test, no status text change
        ' and no login dialog.
        If File.Exists(myDatabaseCfgfile) = False Then
        Else
            Cursor.Current = Cursors.WaitCursor

            Using myDbConnCfg As StreamReader = File.OpenText(myDatabaseCfgfile)

                Dim mIdx As Integer = 0
                Dim mInput As String = myDbConnCfg.ReadLine

                ' mIdx counts lines read, so each value is chosen only by its line number; any
                ' lines after the ninth are read and ignored.
                While Not (mInput Is Nothing)

                    ' Any first line other than "0", "1" or "2" leaves myDatabasetype at its
                    ' earlier value, so none of the connection-string blocks below are chosen by
                    ' this file.
                    If mIdx = 0 Then
                        If mInput = "0" Then
                            myDatabasetype = 0
                        End If
                        If mInput = "1" Then
                            myDatabasetype = 1
                        End If
                        If mInput = "2" Then
                            myDatabasetype = 2
                        End If
                    End If
                    If mIdx = 1 Then
                        mPathA = mInput
                    End If
                    If mIdx = 2 Then
                        mServerName = mInput
                    End If
                    If mIdx = 3 Then
                        mDbName = mInput
                    End If
                    If mIdx = 4 Then
                        mUid = mInput
                    End If
                    If mIdx = 5 Then
                        mPwd = mInput
                    End If
                    ' Only an exact "0" turns connecting off; any other text, including an empty
                    ' line, is stored as 1 and means connect.
                    If mIdx = 6 Then
                        If mInput = "0" Then
                            mDBNo = 0
                        Else
                            mDBNo = 1
                        End If
                    End If

                    If mIdx = 7 Then
                        mSQLType = mInput
                    End If


                    If mIdx = 8 Then
                        mySQLServerVersion = mInput
                    End If

                    mInput = myDbConnCfg.ReadLine
                    mIdx = mIdx + 1
                End While
                myDbConnCfg.Close()
            End Using

            ' A connect flag of "0" skips the connection test and the login dialog entirely and
            ' just restores the cursor.
            If mDBNo = "0" Then
                Cursor.Current = Cursors.Default

            Else

                If myDatabasetype = 0 Then

                    myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & mPathA

                End If
                If myDatabasetype = 1 Then
                    If mSQLType = "S" Then
                        ' mA becomes 1 when the server name looks like a network address rather
                        ' than an instance name: it starts with a digit, or its fifth character is
                        ' a colon.
                        Dim mA As Integer = 0
                        Dim mcounter As Integer = 0
                        ' Compares the first character of the server name against each digit 0
                        ' through 9 in turn; for an empty name Mid returns an empty string, so
                        ' nothing matches.
                        For mcounter = 0 To 9
                            If Mid(mServerName, 1, 1) = CStr(mcounter) Then
                                mA = 1
                            End If
                        Next

                        ' For a name shorter than five characters Mid returns an empty string, so
                        ' only names at least five long can match here; for example a name whose
                        ' first five characters are "host:" sets mA to 1.
                        If Mid(mServerName, 5, 1) = ":" Then
                            mA = 1
                        End If

                        If mA = 0 Then
                            myStrConn = "Data Source=" & mServerName & ";" & "Initial Catalog=" _
                                    & mDbName & ";"

                            myStrConn = myStrConn & "Persist Security Info=True;User ID=" & mUid & _
                                ";Password=" & mPwd
                        Else
                            ' The address form names port 1433 explicitly, and Network
                            ' Library=DBMSSOCN makes the client use TCP/IP sockets instead of its
                            ' default protocol choice.
                            myStrConn = "Data Source=" & mServerName & ",1433" & _
                           ";Network Library=DBMSSOCN;"

                            myStrConn = myStrConn & "Initial Catalog=" _
                                    & mDbName & ";User ID=" & mUid & _
                               ";Password=" & mPwd & ";"

                        End If


                    Else
                        ' Integrated security: the connection runs as the signed-in Windows
                        ' account, so no user ID or password goes into the string.
                        myStrConn = "Data Source=" & mServerName & ";"
                        myStrConn = myStrConn & "Initial Catalog=" & mDbName & ";"
                        myStrConn = myStrConn & "integrated Security=SSPI;"
                        myStrConn = myStrConn & "Persist Security info=False;"
                        myStrConn = myStrConn & "Trusted_Connection=Yes;"

                    End If

                End If

                If myDatabasetype = 2 Then

                    ' MySQL is always reached on port 3306 here; only the server name, database,
                    ' user and password come from the file.
                    myStrConn = "Server=" & mServerName & ";" & "Port=3306;Database=" & mDbName & ";"
                    myStrConn = myStrConn & "Uid=" & mUid & ";" & "Pwd=" & mPwd & ";"

                End If

                ' Everything from creating the connection to the login dialog sits in this Try, so
                ' any exception, including one raised while the login dialog runs, ends in the
                ' Catch and marks the database as not connected.
                Try
                    ' The concrete class follows the database kind, and it is stored in the shared
                    ' myConn, so other code works through the same object and the same myStrConn.
                    Select Case myDatabasetype
                        Case 0
                            myConn = New OleDbConnection
                        Case 1
                            myConn = New SqlClient.SqlConnection
                        Case 2
                            myConn = New MySqlClient.MySqlConnection
                    End Select

                    With myConn
                        If .State = ConnectionState.Open Then
                            .Close()
                        End If
                        .ConnectionString = myStrConn
                        ' Opening is the real test; a bad path, server or credential throws here
                        ' and jumps to the Catch.
                        .Open()
                    End With

                    ' The connection is closed again straight away, so myConn is left configured
                    ' but closed.
                    myConn.Close()

                    ' The first letter of DataStatus.Text is used as a flag: "C" here for
                    ' connected, "N" in the Catch; other handlers test only that first character,
                    ' so any new wording must keep those leading letters.
                    DataStatus.ForeColor = Color.Green


                    If myDatabasetype = 0 Then
                        DataStatus.Text = "C-Database Status : Access Database [ " & mPathA & " ]"
                    End If
                    If myDatabasetype = 1 Then
                        DataStatus.Text = "C-Database Status : SQL Server [ Server Name : " & mServerName & " ] " & _
                                            " [ Database Name : " & mDbName & " ]"

                    End If
                    If myDatabasetype = 2 Then
                        DataStatus.Text = "C-Database Status : MySQL [ Server Name : " & mServerName & " ] " & _
                                          " [ Database Name : " & mDbName & " ]"


                    End If


                    Cursor.Current = Cursors.Default

                    ' The login dialog opens only if no Frm_login is already open; ShowDialog
                    ' blocks until it is closed.
                    If CheckForm("Frm_login") = False Then
                        mLogin = New Frm_login
                        mLogin.Location = New System.Drawing.Point(129, 101)
                        mLogin.ShowDialog(Me)

                        ' After the dialog closes, an empty myFormParameterStrA is treated as a
                        ' login that did not complete, and the main form closes; otherwise the
                        ' value is shown as the user name.
                        If myFormParameterStrA.Length = 0 Then
                            Me.Close()

                        Else
                            UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                        End If
                    End If




                Catch

                    ' Writing the "N" prefix is what makes the guarded commands refuse to open
                    ' their forms until a connection succeeds.
                    DataStatus.ForeColor = Color.Red
                    DataStatus.Text = "N-Database Status : No Connection"
                    UserStatus.Text = ""

                    MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
                ' Restores the cursor on both the success and the failure path.
                Cursor.Current = Cursors.Default


            End If

        End If
    End Sub

    ''' <summary>
    ''' Closes the main form once, the first time this timer ticks after being enabled.
    ''' </summary>
    Private Sub TimerClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerClose.Tick
        TimerClose.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unlike the other timers this one is not disabled, so ShowLang runs on every tick while the
    ''' timer is enabled.
    ''' </summary>
    Private Sub TimerShowLang_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerShowLang.Tick
        ShowLang()

    End Sub

    ''' <summary>
    ''' Opens the connection settings form without the DataStatus check, so settings can be changed
    ''' even while the status shows no connection.
    ''' </summary>
    Private Sub ButtonItemConn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemConn.Click
        If CheckForm("Frm_datalogin") = False Then
            Dim mLogin As New Frm_datalogin
            mLogin.MdiParent = Me
            mLogin.Show()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user log in again; it follows the same check order as the other guarded commands:
    ''' connection, permission, then single instance.
    ''' </summary>
    Private Sub ButtonItemLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemLogin.Click
        Dim mLogin As Frm_login

        ' This branch shows a fixed message rather than mConnectMsg, which the other guarded
        ' commands use.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            ' Any result from OpenPermission other than "Y" makes the click do nothing, without a
            ' message.
            If OpenPermission("Frm_login") = "Y" Then
                If CheckForm("Frm_login") = False Then
                    mLogin = New Frm_login
                    mLogin.Location = New System.Drawing.Point(129, 101)
                    mLogin.ShowDialog(Me)

                    ' As at startup, an empty user name after the dialog closes the main form.
                    If myFormParameterStrA.Length = 0 Then
                        Me.Close()
                    Else
                        UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                    End If

                End If
            End If

        End If

    End Sub

    Private Sub ButtonItemCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemCal.Click
        If CheckForm("Frm_calculator") = False Then
            Dim ObjF As New Frm_calculator

            ObjF.MdiParent = Me
            ObjF.Show()

        End If
    End Sub

    ''' <summary>
    ''' Process.Start hands the file to the shell, which opens it with the default program for PDF
    ''' files; a missing file or no such program raises an exception, shown after mErrorMsg.
    ''' </summary>
    Private Sub ButtonItemHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemHelp.Click
        Dim strHelpPath As String
        Try
            strHelpPath = Application.StartupPath & "\Help.pdf"
            Dim strHelpPro As Process
            strHelpPro = Process.Start(strHelpPath)

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub ButtonItemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemAbout.Click

        If CheckForm("Frm_about") = False Then
            Dim mLogin As New Frm_about
            mLogin.MdiParent = Me
            mLogin.Show()
        End If

    End Sub

    ''' <summary>
    ''' Cycles the DotNetBar style Silver to Blue to Black and back to Silver; any other current
    ''' style is left unchanged.
    ''' </summary>
    Private Sub ButtonItemColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemColor.Click


        If StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Silver Then
            StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Else
            If StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue Then
                StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Black
            Else
                If StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Black Then
                    StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Silver
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Process.Start passes the fixed web address to the shell, which opens it in the default
    ''' browser.
    ''' </summary>
    Private Sub ButtonItemWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemWeb.Click
        Process.Start("http://www.vendor-site.example")
    End Sub


    Private Sub ButtonItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemExit.Click
        Me.Close()
    End Sub

    Private Sub ControlBtnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnAbout.Click
        If CheckForm("Frm_about") = False Then
            Dim mLogin As New Frm_about
            mLogin.MdiParent = Me
            mLogin.Show()
        End If
    End Sub

    Private Sub ControlBtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnHelp.Click
        Dim strHelpPath As String
        Try
            strHelpPath = Application.StartupPath & "\Help.pdf"
            Dim strHelpPro As Process
            strHelpPro = Process.Start(strHelpPath)

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub ControlBtnCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnCal.Click
        If CheckForm("Frm_calculator") = False Then
            Dim ObjF As New Frm_calculator

            ObjF.MdiParent = Me
            ObjF.Show()

        End If
    End Sub

    ''' <summary>
    ''' Sends the window to the notification area: the form is hidden, and the tray icon takes the
    ''' form's icon and title and shows a short balloon tip; NotifyIcon_Click brings the window
    ''' back.
    ''' </summary>
    Private Sub ControlBtnHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnHide.Click
        Me.Hide()

        NotifyIcon.Icon = Me.Icon
        NotifyIcon.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon.Visible = True
        NotifyIcon.Text = Me.Text
        NotifyIcon.BalloonTipTitle = "Message"
        NotifyIcon.BalloonTipText = Me.Text
        NotifyIcon.ShowBalloonTip(20)


    End Sub

    ''' <summary>
    ''' Hides the tray icon again once the window is shown, so there is only one way back.
    ''' </summary>
    Private Sub NotifyIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon.Click
        Me.Show()
        NotifyIcon.Visible = False

    End Sub

    Private Sub ControlBtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens Frm_stcode. Like every guarded command below, it checks in a fixed order: connection
    ''' status, then permission, then whether the form is already open.
    ''' </summary>
    Private Sub BtnQ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ1.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_stcode") = "Y" Then
                If CheckForm("Frm_stcode") = False Then
                    Dim mMenu As New Frm_stcode
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens Frm_arcode, the same form as mnuArcode; CheckForm keeps a single copy whichever of the
    ''' two commands is used.
    ''' </summary>
    Private Sub BtnQ2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ2.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_arcode") = "Y" Then
                If CheckForm("Frm_arcode") = False Then
                    Dim mMenu As New Frm_arcode
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Opens Frm_job behind the same connection, permission and single-instance checks.
    ''' </summary>
    Private Sub BtnQ3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ3.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_job") = "Y" Then
                If CheckForm("Frm_job") = False Then
                    Dim mMenu As New Frm_job
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens Frm_sale behind the same connection, permission and single-instance checks.
    ''' </summary>
    Private Sub BtnQ4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ4.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_sale") = "Y" Then
                If CheckForm("Frm_sale") = False Then
                    Dim mMenu As New Frm_sale
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same as ButtonItemConn: opens the connection settings without requiring a working
    ''' connection.
    ''' </summary>
    Private Sub BtnQConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQConnect.Click

        If CheckForm("Frm_datalogin") = False Then
            Dim mLogin As New Frm_datalogin
            mLogin.MdiParent = Me
            mLogin.Show()
        End If

    End Sub

    ''' <summary>
    ''' Same as ButtonItemLogin, except that the no-connection branch shows mConnectMsg.
    ''' </summary>
    Private Sub BtnQLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQLogin.Click
        Dim mLogin As Frm_login

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_login") = "Y" Then
                If CheckForm("Frm_login") = False Then
                    mLogin = New Frm_login
                    mLogin.Location = New System.Drawing.Point(129, 101)
                    mLogin.ShowDialog(Me)

                    If myFormParameterStrA.Length = 0 Then
                        Me.Close()
                    Else
                        UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                    End If

                End If
            End If

        End If

    End Sub

    Private Sub BtnQWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQWeb.Click
        Process.Start("http://www.vendor-site.example")
    End Sub

    ''' <summary>
    ''' Toggles the embedded browser between hidden and filling the client area; Dock is reset
    ''' whenever it is hidden so it fills again when shown.
    ''' </summary>
    Private Sub MainStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainStatus.Click
        If WebBrowser.Visible = True Then
            WebBrowser.Dock = DockStyle.None
            WebBrowser.Visible = False
        Else
            WebBrowser.Dock = DockStyle.Fill
            WebBrowser.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' The language dialog is modal, has no owner, and is not guarded by the connection or
    ''' permission checks; its result is not read here.
    ''' </summary>
    Private Sub ControlBtnLang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnLang.Click
        Dim mLogin As New Frm_setlanguage
        mLogin.Location = New System.Drawing.Point(129, 101)

        mLogin.ShowDialog()


    End Sub

    ''' <summary>
    ''' Backup depends on the database kind: for MySQL (kind 2) it starts the external
    ''' MySqlBackup.exe in the Backup folder, and for the other kinds it opens Frm_backup in this
    ''' window.
    ''' </summary>
    Private Sub ToolsBtnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnBackup.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_backup") = "Y" Then
                If CheckForm("Frm_backup") = False Then

                    ' The outer CheckForm still applies on this branch, so while a Frm_backup
                    ' window is open the external MySQL tool is not started either.
                    If myDatabasetype = 2 Then

                        Dim strHelpPath As String

                        Try
                            strHelpPath = Application.StartupPath & "\Backup\MySqlBackup.exe"
                            Dim strHelpPro As Process
                            ' A missing executable raises an exception, which is shown after
                            ' mErrorMsg instead of ending the program.
                            strHelpPro = Process.Start(strHelpPath)

                        Catch ex As Exception
                            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End Try

                    Else

                        If CheckForm("Frm_backup") = False Then
                            Dim mMenu As New Frm_backup
                            mMenu.MdiParent = Me
                            mMenu.Show()


                        End If
                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens Frm_argroupcode behind the same connection, permission and single-instance checks.
    ''' </summary>
    Private Sub mnuArgroupcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArgroupcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_argroupcode") = "Y" Then
                If CheckForm("Frm_argroupcode") = False Then
                    Dim mMenu As New Frm_argroupcode
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shares Frm_arcode with BtnQ2; whichever command runs first creates the form, and the other
    ''' does nothing while it is open.
    ''' </summary>
    Private Sub mnuArcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_arcode") = "Y" Then
                If CheckForm("Frm_arcode") = False Then
                    Dim mMenu As New Frm_arcode
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the report form Frm_reparcode; it uses the same permission key name as the form it
    ''' opens.
    ''' </summary>
    Private Sub mnuRepArcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepArcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_reparcode") = "Y" Then
                If CheckForm("Frm_reparcode") = False Then
                    Dim mMenu As New Frm_reparcode
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Frm_apgroupcode behind the same checks; the string given to OpenPermission and
    ''' CheckForm must match the form's name.
    ''' </summary>
    Private Sub mnuApgroupcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuApgroupcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_apgroupcode") = "Y" Then
                If CheckForm("Frm_apgroupcode") = False Then
                    Dim mMenu As New Frm_apgroupcode
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Opens Frm_apcode behind the same connection, permission and single-instance checks.
    ''' </summary>
    Private Sub mnuApcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuApcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_apcode") = "Y" Then
                If CheckForm("Frm_apcode") = False Then
                    Dim mMenu As New Frm_apcode
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Opens the report form Frm_repapcode behind the same connection, permission and
    ''' single-instance checks.
    ''' </summary>
    Private Sub mnuRepApcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepApcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_repapcode") = "Y" Then
                If CheckForm("Frm_repapcode") = False Then
                    Dim mMenu As New Frm_repapcode
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens Frm_pdcode behind the same connection, permission and single-instance checks.
    ''' </summary>
    Private Sub mnuPdcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPdcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_pdcode") = "Y" Then
                If CheckForm("Frm_pdcode") = False Then
                    Dim mMenu As New Frm_pdcode
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens Frm_machinelocationcode behind the same connection, permission and single-instance
    ''' checks.
    ''' </summary>
    Private Sub mnuMachinelocationcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMachinelocationcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_machinelocationcode") = "Y" Then
                If CheckForm("Frm_machinelocationcode") = False Then
                    Dim mMenu As New Frm_machinelocationcode
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens Frm_layer behind the same connection, permission and single-instance checks.
    ''' </summary>
    Private Sub mnuLayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLayer.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_layer") = "Y" Then
                If CheckForm("Frm_layer") = False Then
                    Dim mMenu As New Frm_layer
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens Frm_box behind the same connection, permission and single-instance checks.
    ''' </summary>
    Private Sub mnuBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBox.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            If OpenPermission("Frm_box") = "Y" Then
                If CheckForm("Frm_box") = False Then
                    Dim mMenu As New Frm_box
                    mMenu.MdiParent = Me
                    mMenu.Show()
                End If
            End If
        End If

    End Sub
End Class
