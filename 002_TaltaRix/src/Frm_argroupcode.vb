''' <summary>
''' Maintains the Argroupcode table, where each row holds a code and its description, through a form
''' with two text boxes, toolbar buttons and function keys. On load the form applies an optional
''' language file, reads the current user's Permission row to decide which actions stay enabled, and
''' clears itself into Add mode. Typing or seeking an existing code loads that row and switches the
''' title to Edit mode. SaveData then inserts or updates according to that mode, and DeleteData
''' removes the row, each inside a transaction that first checks whether the code exists. Every
''' database method builds a new connection and command for the provider chosen by myDatabasetype
''' and stores them in shared fields, so the calls reuse and overwrite the same objects. PrintData
''' loads the whole table into a dataset and either shows or designs a Stimulsoft report from it.
''' </summary>
Public Class Frm_argroupcode
    ''' <summary>
    ''' Permission flags start as "Y", so a user with no Permission row for this form keeps every
    ''' action. After CleckPermission, only a stored value that reads "N" once uppercased denies an
    ''' action.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the title as it stands after SetLanguage. ClearText, EditData and ShowArgroupcode pass
    ''' it to SetMode, so it must be captured before ClearText first runs.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Default message texts. mErrorMsg is prefixed to exception messages, and SetLanguage may
    ''' replace any of these from MSG lines in the language file.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_argroupcode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Order matters here. The language file is applied before mFormtext is captured, so the
        ' translated title becomes the base for SetMode. Permissions are read before ClearText
        ' puts the form into Add mode.
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
    Private Sub SetLanguage()
        ' The language file sits under the startup folder as Language\<form Name>.ns. When the
        ' file is absent, every default caption and message stays as it is.
        Dim mFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If IO.File.Exists(mFileName) = False Then
            Exit Sub
        End If
        Using sr As IO.StreamReader = IO.File.OpenText(mFileName)
            Dim s As String = sr.ReadLine()
            Do Until s Is Nothing
                ' Each line is comma-separated, and its first field is a tag that picks which
                ' shared helper applies the line. For MSG lines the second field names the message
                ' to replace; for example, "MSG,DUP,..." replaces mDupMsg with what ShowLangMSG
                ' returns.
                Dim strmyLang() As String = Split(s, ",")
                Dim strData As String = Trim(strmyLang(0))
                If strData = "LAB" Or strData = "BTN" Or strData = "CHB" Or strData = "TOT" Or strData = "GRB" Or strData = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, strmyLang)
                End If
                If strData = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, strmyLang)
                End If
                If strData = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, strmyLang)
                End If
                If strData = "FRM" Then
                    Call ShowLangForm(Me, strmyLang)
                End If
                If strData = "TST" Or strData = "TSP" Then
                    Call ShowLangToolStrip(Me, strmyLang)
                End If
                If strData = "MSG" Then
                    If strmyLang(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(strmyLang(1), strmyLang)
                    End If
                    If strmyLang(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(strmyLang(1), strmyLang)
                    End If
                    If strmyLang(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(strmyLang(1), strmyLang)
                    End If
                    If strmyLang(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(strmyLang(1), strmyLang)
                    End If
                    If strmyLang(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(strmyLang(1), strmyLang)
                    End If
                    If strmyLang(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(strmyLang(1), strmyLang)
                    End If

                    If strmyLang(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strmyLang(1), strmyLang)
                    End If
                End If
                s = sr.ReadLine()
                ' Reading stops at the end of the file or at the first empty or whitespace-only
                ' line, so any lines after a blank line are never applied.
                If Trim(s).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub
    Private Function SqlParam(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function
    ''' <summary>
    ''' Parameters always receive an "@" name, but with OLE DB they bind by position. Callers must
    ''' therefore add them in the same order as their placeholders appear in the SQL text.
    ''' </summary>
    Private Sub AddSqlParam(ByVal mName As String, ByVal mValue As Object)
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = "@" & mName
        mParam.Value = mValue
        myCmd.Parameters.Add(mParam)
    End Sub
    Private Sub CleckPermission()
        ' Types 0, 1 and 2 select OLE DB, SQL Server and MySQL objects. Any other value leaves
        ' myConn and myCmd holding whatever objects they held before.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The lookup matches the logged-in user code and this form's Name, and only the first
            ' matching row is read.
            mSql = "Select * From Permission Where Usercode=" & SqlParam("Usercode") & " "
            mSql = mSql & "And Formname=" & SqlParam("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                Call AddSqlParam("Usercode", myUserCode)
                Call AddSqlParam("Formname", mFormname)

                mySqldr = .ExecuteReader
            End With

            ' When no row exists, the flags keep their "Y" defaults and every toolbar button stays
            ' enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save covers both inserting and updating, so the button is disabled only when
                ' neither action is allowed.
                If mCanadd = "N" And mCanedit = "N" Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = "N" Then
                    ToolStripDel.Enabled = False
                End If
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure while reading permissions is reported, and the flags keep whatever
            ' values they had reached.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_argroupcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back by simulating Tab or Shift+Tab.
        ' The function keys map to the toolbar actions, with F5 printing and F6 opening the report
        ' designer.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        Else
            If e.KeyCode = Keys.Down Then
                SendKeys.SendWait("{Tab}")
            Else
                If e.KeyCode = Keys.Up Then
                    SendKeys.SendWait("+{Tab}")
                Else
                    If e.KeyCode = Keys.F2 Then
                        Call SaveData()
                    End If
                    If e.KeyCode = Keys.F3 Then
                        Call DeleteData()
                    End If
                    If e.KeyCode = Keys.F4 Then
                        Call ClearText()
                    End If
                    If e.KeyCode = Keys.F5 Then
                        Call PrintData("P")
                    End If
                    If e.KeyCode = Keys.F6 Then
                        Call PrintData("D")
                    End If
                    If e.KeyCode = Keys.F9 Then
                        Me.Close()
                    End If
                    If e.KeyCode = Keys.F12 Then
                        ' F12 passes the current title to SwitchMode and displays whatever it
                        ' returns.
                        Me.Text = SwitchMode(Me.Text)
                    End If
                    ' Ctrl+L opens the language editor unless myVersion is "SS". The form name is
                    ' handed over through the shared myFormParameterStrA.
                    If e.Control And e.KeyCode = Keys.L Then
                        If myVersion <> "SS" Then
                            myFormParameterStrA = Me.Name
                            Dim mLanguage As New Frm_language()
                            mLanguage.Location = New Point(129, 101)
                            mLanguage.ShowDialog()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Frm_argroupcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled so it does not also reach the focused control after
        ' KeyDown has already turned Enter into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()

        ' Returns the form to Add mode with empty boxes and focus on the code box, so the next
        ' save inserts a new row.
        Me.Text = SetMode(mFormtext, "Add")
        Me.TxtArgroupcode.Text = ""
        Me.TxtArgroupdes.Text = ""
        Me.TxtArgroupcode.Focus()

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    Private Sub SaveData()
        ' When ChkMode reads "A" from the title, as ClearText sets it, the save inserts. Any other
        ' result, such as after ShowArgroupcode set Edit mode, sends the save to EditData.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If

    End Sub
    Private Sub AddData()
        ' The add permission is checked again here because SaveData lets the call through whenever
        ' add and edit are not both denied.
        If mCanadd = "N" Then Exit Sub
        ' Only the code is required; a blank description is stored as an empty string.
        If Trim(TxtArgroupcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                ' The duplicate check and the insert share one transaction, so a failure in either
                ' step is rolled back in the Catch.
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
                'เช็คข้อมูลซ้ำ
                mSql = "Select * From Argroupcode Where Argroupcode=" & SqlParam("Argroupcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    Call AddSqlParam("Argroupcode", TxtArgroupcode.Text)

                    mySqldr = .ExecuteReader
                End With
                ' Read moves to the first row, and HasRows then tells whether the code already
                ' exists. If it does, the user is warned and nothing is inserted.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
                mySqldr.Close()

                mSql = "Insert Into Argroupcode (Argroupcode,Argroupdes)"
                mSql = mSql & " Values (" & SqlParam("Argroupcode") & ","
                mSql = mSql & SqlParam("Argroupdes") & ")"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    ' Parameters are added in the column order of the VALUES list, which OLE DB
                    ' positional binding depends on.
                    Call AddSqlParam("Argroupcode", TxtArgroupcode.Text)
                    Call AddSqlParam("Argroupdes", TxtArgroupdes.Text)

                    .ExecuteNonQuery()
                End With
                myTr.Commit()
                .Close()
                ' The form is cleared after a successful insert only when the shared myClearText
                ' setting is "Y"; otherwise the entered values stay on screen.
                If myClearText = "Y" Then Call ClearText()
            End With
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback has its own Try because the transaction may never have started or may
            ' already be finished. Without it, that second error would escape the handler.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub EditData()
        ' Only the description is updated. The code acts as the key, since the WHERE clause uses
        ' the same text box value that identifies the row.
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtArgroupcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
                mSql = "Select * From Argroupcode Where Argroupcode=" & SqlParam("Argroupcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    Call AddSqlParam("Argroupcode", TxtArgroupcode.Text)

                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' If the code no longer exists or was retyped as a new value, the form falls back
                ' to Add mode, so the next save inserts it.
                If mySqldr.HasRows = False Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Text = SetMode(mFormtext, "Add")
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
                mySqldr.Close()

                mSql = "Update Argroupcode Set "
                mSql = mSql & "Argroupdes=" & SqlParam("Argroupdes") & " "
                mSql = mSql & "Where Argroupcode=" & SqlParam("Argroupcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    ' Argroupdes is added before Argroupcode to match the order of the
                    ' placeholders in the SET and WHERE clauses.
                    Call AddSqlParam("Argroupdes", TxtArgroupdes.Text)
                    Call AddSqlParam("Argroupcode", TxtArgroupcode.Text)

                    .ExecuteNonQuery()
                End With

                myTr.Commit()
                If myClearText = "Y" Then Call ClearText()
            End With
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try

        Finally
            ' Not-found (above) and ClearText set Add mode; otherwise the form stays in Edit mode.
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtArgroupcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArgroupcode.Leave
        ' Leaving the code box with any text triggers a lookup. An unknown code leaves the mode
        ' and the description as they were.
        If TxtArgroupcode.Text.Length > 0 Then
            Call ShowArgroupcode(TxtArgroupcode.Text)
        End If
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' After the seek dialog closes, whatever value is left in the shared myFormParameterStrA
        ' is loaded. A blank or whitespace-only value loads nothing.
        Dim myFrm As New Frm_seekargroupcode
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowArgroupcode(myFormParameterStrA)
        End If
    End Sub
    Private Sub ShowArgroupcode(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Argroupcode Where Argroupcode=" & SqlParam("Argroupcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                Call AddSqlParam("Argroupcode", SeekCode)

                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' A found row switches the title to Edit mode and fills both boxes from the stored
            ' values, so a following save updates instead of inserting.
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                Me.TxtArgroupcode.Text = mySqldr.Item("Argroupcode")
                Me.TxtArgroupdes.Text = mySqldr.Item("Argroupdes")

            End If
            myConn.Close()
        Catch ex As Exception

            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()

    End Sub
    Private Sub DeleteData()
        ' A delete requires an existing row, and the check and the delete share one transaction.
        ' The form is cleared after every successful delete, whatever myClearText holds.
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtArgroupcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)

                mSql = "Select * From Argroupcode  Where Argroupcode=" & SqlParam("Argroupcode") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    Call AddSqlParam("Argroupcode", TxtArgroupcode.Text)

                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = False Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
                mySqldr.Close()
                mSql = "Delete From Argroupcode "
                mSql = mSql & "Where Argroupcode=" & SqlParam("Argroupcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    Call AddSqlParam("Argroupcode", TxtArgroupcode.Text)

                    .ExecuteNonQuery()
                End With
                myTr.Commit()
                myConn.Close()
                Call ClearText()

            End With
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try

        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' "P" checks the print permission; any other code is treated as a design request and
        ' checks the design permission.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Only a connection is created here; the data adapter and its command are built further
        ' down for the same provider.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim myDataset As DataSet
        Dim mReportname As String
        Dim myReport As New Stimulsoft.Report.StiReport
        ' The report layout is read from Rep_argroupcode.mrt in the shared report folder.
        mReportname = myReportPath & "\Rep_argroupcode.mrt"
        Dim mSql As String = ""


        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '================ Report Datarowd ============================
            mSql = "Select * From Argroupcode Order By Argroupcode"

            ' The whole table is loaded, ordered by code, into a DataTable named Argroupcode,
            ' which RegData later registers with the report.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)

            End Select
            myDataset = New DataSet
            myAdapter.Fill(myDataset, "Argroupcode")

            ' An empty table stops printing with the not-found message, but the designer still
            ' opens with the empty table.
            If mChkprintdata = "P" Then
                If myDataset.Tables("Argroupcode").Rows.Count = 0 Then
                    Windows.Forms.Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(mReportname)
            myReport.Compile()
            ' The Companyname and Printname variables are assigned after Compile, on the compiled
            ' report, using the company name and the current user's name.
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myDataset)
            ' "P" shows the report viewer; any other code opens the Stimulsoft designer on the
            ' same loaded report and data.
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The wait cursor is restored on every path, including the early exit for an empty
            ' table and any error.
            Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

End Class
