' Builds cancelled-job reports with Stimulsoft from the Canceljob table. The user picks one of
' five filters: a date range alone, or a date range plus job status, person code, cancel code or
' product-group code. PrintData queries the table, adds each row's phone list through ShowArtel,
' then either previews the report or opens it in the designer. On load the form applies its
' language file, reads the user's Permission row to decide whether printing and designing are
' allowed, and resets the inputs through ClearText. The radio button handlers only switch which
' inputs are visible, and PrintData reads the checked radio button to pick the query. All database
' work uses the shared myConn, myCmd, myAdapter and mySqldr, whose type follows myDatabasetype (0
' OleDb, 1 SqlClient, 2 MySQL), so ShowArtel works only while PrintData holds the connection open.
Imports Stimulsoft.Report
Public Class Frm_repcanceljob
    ''' <summary>
    ''' Permission flags holding "Y" or "N". They start at "Y" and keep that value when
    ''' CleckPermission finds no Permission row, so a user without a row may both print and design.
    ''' </summary>
    Dim mCanopen As String = "Y", mCanprint As String = "Y", mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Default message texts. SetLanguage replaces them from MSG lines of the language file keyed
    ''' ERR, NFD, WAN1, WAN2 and DUP. mErrorMsg is always shown with the exception message appended
    ''' after it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private Sub Frm_repcanceljob_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters. The language file is applied before mFormtext records the caption, so
        ' the translated title is captured. ClearText runs last because it selects combo index 0,
        ' which needs the items that are in place by then.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        ' The file is looked up by form name under Language beside the executable. If it is
        ' absent, the form keeps its designer texts and the default messages above.
        Dim mFileLanguage As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mFileLanguage) Then
            Exit Sub
        End If
        ' The job-status combo is emptied whenever the language file exists. Whatever the file's
        ' lines leave in it must include at least one item, or ClearText's SelectedIndex = 0
        ' throws on load.
        Me.Combojobstatus.Items.Clear()
        Dim sr As System.IO.StreamReader = System.IO.File.OpenText(mFileLanguage)
        Try
            Dim mStr As String = sr.ReadLine
            Dim mArray() As String
            Dim mKey As String
            While Not mStr Is Nothing
                ' Each line is comma-separated with its control-type key in the first field. MSG
                ' lines also need a second field, so a MSG line without a comma raises an index
                ' error out of Form Load.
                mArray = Split(mStr, ",")
                mKey = Trim(mArray(0))
                ' These keys are all handled by ShowLangText, which also receives the ToolTip so
                ' tooltip text can be set along with captions.
                If mKey = "LAB" Or mKey = "BTN" Or mKey = "CHB" Or mKey = "TOT" Or mKey = "GRB" Or mKey = "TAB" Then
                    ShowLangText(Me, Me.TabControl, ToolTip, mArray)
                End If
                If mKey = "RBT" Then ShowLangRadio(Me, Me.TabControl, mArray)
                If mKey = "CMB" Then ShowLangCombo(Me, Me.TabControl, mArray)
                If mKey = "FRM" Then ShowLangForm(Me, mArray)
                If mKey = "TST" Or mKey = "TSP" Then ShowLangToolStrip(Me, mArray)
                If mKey = "MSG" Then
                    If mArray(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(mArray(1), mArray)
                    If mArray(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(mArray(1), mArray)
                    If mArray(1) = "DUP" Then mDupMsg = ShowLangMSG(mArray(1), mArray)
                    If mArray(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mArray(1), mArray)
                    If mArray(1) = "ERR" Then mErrorMsg = ShowLangMSG(mArray(1), mArray)
                End If
                mStr = sr.ReadLine
                ' At end of file ReadLine returns Nothing, and Trim(Nothing) gives an empty
                ' string, so this ends the loop there. It also stops at the first blank line,
                ' which means any lines after a blank line are never applied.
                If Trim(mStr).Length = 0 Then Exit While
            End While
            sr.Close()
        Finally
            ' The Finally block disposes the reader even when a ShowLang call throws partway
            ' through. Disposing after the normal Close is harmless.
            If Not sr Is Nothing Then
                CType(sr, IDisposable).Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Escapes a value for embedding inside single quotes in SQL text. Each apostrophe is doubled,
    ''' so O'Neil becomes O''Neil, and Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlQuote(ByVal mValue As String) As String
        If mValue Is Nothing Then Return ""
        mValue = Replace(mValue, "'", "''")
        ' Only MySQL (type 2) treats a backslash as an escape inside string literals, so only
        ' there are backslashes doubled; for example a\b becomes a\\b.
        If myDatabasetype = 2 Then mValue = Replace(mValue, "\", "\\")
        Return mValue
    End Function
    Private Sub CleckPermission()
        ' Creates a fresh connection and command matching the database type. Any other value of
        ' myDatabasetype leaves the previous shared objects in place.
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
        'ตรวจสอบการเปิดใช้งาน
        Dim mSqlstr As String = ""
        Dim mFormName As String = Me.Name
        Try
            With myConn
                ' A connection must be closed before its ConnectionString can be changed;
                ' assigning it on an open connection throws.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Only the user code goes through SqlQuote. The form name comes from Me.Name, so the
            ' Permission rows must be keyed by the form's design name.
            mSqlstr = "Select * From Permission Where Usercode='" & SqlQuote(myUserCode) & "' "
            mSqlstr &= "And Formname='" & mFormName & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Read advances to the first row, and only that row is used. HasRows is False when the
            ' user has no entry for this form, so the "Y" defaults stay in effect.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                Me.mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                Me.mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Disabling the toolstrip buttons covers mouse use. The F5 and F6 keys reach
                ' PrintData directly, which is why PrintData checks the same flags again.
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            ' The connection is closed on every path out of the Try. Later queries reopen it with
            ' myStrConn.
            myConn.Close()
        Catch ex As Exception
            ' Any database or lookup error is reported but not rethrown, so the form still opens
            ' with whatever flags were set before the failure.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard map: Enter and Down move focus forward, Up moves it back (the + in SendKeys means
    ''' Shift), F4 clears, F5 previews, F6 opens the designer, and F9 closes the form.
    ''' </summary>
    Private Sub Frm_repcanceljob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim f2 As Frm_language
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                f2 = New Frm_language
                f2.Location = New Point(129, 101)
                f2.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub Frm_repcanceljob_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter as handled so the carriage return is not processed further after KeyDown has
        ' already turned it into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Returns the form to the by-date mode. It shows only the date inputs, sets both dates to
    ''' today, clears the code boxes, selects the first job status and checks RadioButton1.
    ''' </summary>
    Private Sub ClearText()
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCancelcode.Visible = False
        LbPerson.Visible = False
        LbProductgroup.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        Combojobstatus.Visible = False
        ' Throws if the combo has no items; see SetLanguage.
        Combojobstatus.SelectedIndex = 0
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" previews the report; any other value opens the Stimulsoft designer. Each mode is refused
    ''' silently when its permission flag is "N".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Only a new connection is created here, because each mode builds its own data adapter and
        ' command around it.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mydra As DataRow
        Dim myds As DataSet
        Dim myDt As DataTable
        Dim mCondition, mSqlstr, mRepName, mArtel As String
        Dim mRowcount As Integer
        Dim myReport As StiReport = New StiReport
        Try
            ' Cursor.Current is reset in Finally, so the wait cursor also ends on the early exits
            ' and on errors.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Each checked radio button runs its own block with its own template, query and
            ' condition caption. The date range is common to all five modes.
            If RadioButton1.Checked = True Then
                mRepName = myReportPath & "\Rep_canceljobbyday.mrt"
                ' mCondition is the filter caption handed to the report as ShowCondition. It is
                ' built from the visible label texts, so it follows the active language.
                mCondition = Me.LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text
                mSqlstr = "Select * From Canceljob "
                ' BETWEEN includes both end dates. SeekDate renders each DateTime as SQL text in a
                ' form suited to the active database.
                mSqlstr &= " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                mSqlstr &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlstr, CType(myConn, OleDb.OleDbConnection))
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlstr, CType(myConn, SqlClient.SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSqlstr, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                myds = New DataSet
                ' The table is filled under the name Canceljob, and it is read back under that
                ' same name on the next line.
                myAdapter.Fill(myds, "Canceljob")
                myDt = myds.Tables("Canceljob")
                ' The no-data check applies only to preview. Design mode goes on with an empty
                ' table so the template can still be edited.
                If mChkprintdata = "P" Then
                    If myDt.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        ' Exit Sub inside Try still runs the Finally block, which resets the
                        ' cursor and closes the connection again.
                        Exit Sub
                    End If
                End If
                mArtel = ""
                ' For each row, the phone text from ShowArtel is written into its Artel column.
                ' This needs Artel among the selected columns and a non-null Arcode; CStr on
                ' DBNull throws, and Catch then reports the error without showing a report.
                For mRowcount = 0 To myDt.Rows.Count - 1 Step 1
                    mydra = myDt.Rows(mRowcount)
                    mSqlstr = CStr(mydra.Item("Arcode"))
                    mArtel = ShowArtel(mSqlstr)
                    mydra = myDt.Rows(mRowcount)
                    mydra.BeginEdit()
                    mydra.Item("Artel") = mArtel
                    mydra.EndEdit()
                Next
                ' The script language is set before Load, and the variables are assigned after
                ' Compile. This is the library's pattern for passing values into the compiled
                ' report.
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mRepName)
                myReport.Compile()
                myReport.Item("Companyname") = myCompanyName
                myReport.Item("Printname") = myUserName
                myReport.Item("ShowCondition") = mCondition
                ' The whole DataSet is registered, so the template sees the filled Canceljob table
                ' with its Artel values.
                myReport.RegData(myds)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
                myConn.Close()
            End If
            ' Job-status mode: the same flow as the date mode, with one extra condition on the
            ' Jobstatus column.
            If RadioButton2.Checked = True Then
                mRepName = myReportPath & "\Rep_canceljobbyjobstatus.mrt"
                mCondition = Me.LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & " " & Me.LbBegincode.Text & ": " & Combojobstatus.Text
                mSqlstr = "Select *From Canceljob "
                ' Only the first two characters of the combo text are compared. For example, a
                ' text beginning "AB" matches Jobstatus 'AB', so the combo entries must start with
                ' the two-character code.
                mSqlstr = mSqlstr & " Where Jobstatus ='" & Mid(Combojobstatus.Text, 1, 2) & "' "
                mSqlstr &= "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                mSqlstr &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlstr, CType(myConn, OleDb.OleDbConnection))
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlstr, CType(myConn, SqlClient.SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSqlstr, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                myds = New DataSet
                myAdapter.Fill(myds, "Canceljob")
                myDt = myds.Tables("Canceljob")
                If mChkprintdata = "P" Then
                    If myDt.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mArtel = ""
                For mRowcount = 0 To myDt.Rows.Count - 1 Step 1
                    mydra = myDt.Rows(mRowcount)
                    mSqlstr = CStr(mydra.Item("Arcode"))
                    mArtel = ShowArtel(mSqlstr)
                    mydra = myDt.Rows(mRowcount)
                    mydra.BeginEdit()
                    mydra.Item("Artel") = mArtel
                    mydra.EndEdit()
                Next
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mRepName)
                myReport.Compile()
                myReport.Item("Companyname") = myCompanyName
                myReport.Item("Printname") = myUserName
                myReport.Item("ShowCondition") = mCondition
                myReport.RegData(myds)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
                myConn.Close()
            End If
            ' Person mode filters on Personcode, taking the code typed into TxtCode1 or chosen
            ' through BtnSeek1.
            If RadioButton3.Checked = True Then
                mRepName = myReportPath & "\Rep_canceljobbyperson.mrt"
                mCondition = Me.LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & " " & Me.LbPerson.Text & ": " & Me.TxtCode1.Text
                mSqlstr = "Select * From Canceljob "
                ' The code goes through SqlQuote, so an apostrophe in the typed text cannot end
                ' the literal early.
                mSqlstr = mSqlstr & " Where Personcode ='" & SqlQuote(Me.TxtCode1.Text) & "'"
                mSqlstr &= "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & ""
                mSqlstr &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlstr, CType(myConn, OleDb.OleDbConnection))
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlstr, CType(myConn, SqlClient.SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSqlstr, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                myds = New DataSet
                myAdapter.Fill(myds, "Canceljob")
                myDt = myds.Tables("Canceljob")
                If mChkprintdata = "P" Then
                    If myDt.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mArtel = ""
                For mRowcount = 0 To myDt.Rows.Count - 1 Step 1
                    mydra = myDt.Rows(mRowcount)
                    mSqlstr = CStr(mydra.Item("Arcode"))
                    mArtel = ShowArtel(mSqlstr)
                    mydra = myDt.Rows(mRowcount)
                    mydra.BeginEdit()
                    mydra.Item("Artel") = mArtel
                    mydra.EndEdit()
                Next
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mRepName)
                myReport.Compile()
                myReport.Item("Companyname") = myCompanyName
                myReport.Item("Printname") = myUserName
                myReport.Item("ShowCondition") = mCondition
                myReport.RegData(myds)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
                myConn.Close()
            End If
            ' Cancel-code mode filters on Cancelcode from TxtCode1 and uses its own template.
            ' Otherwise it follows the same steps as the modes above.
            If RadioButton4.Checked = True Then
                mRepName = myReportPath & "\Rep_canceljobbycancelcode.mrt"
                mCondition = Me.LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & " " & Me.LbCancelcode.Text & ": " & Me.TxtCode1.Text
                mSqlstr = "Select *  From Canceljob "
                mSqlstr = mSqlstr & " Where Cancelcode ='" & SqlQuote(Me.TxtCode1.Text) & "'"
                mSqlstr &= "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                mSqlstr &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlstr, CType(myConn, OleDb.OleDbConnection))
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlstr, CType(myConn, SqlClient.SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSqlstr, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                myds = New DataSet
                myAdapter.Fill(myds, "Canceljob")
                myDt = myds.Tables("Canceljob")
                If mChkprintdata = "P" Then
                    If myDt.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mArtel = ""
                For mRowcount = 0 To myDt.Rows.Count - 1 Step 1
                    mydra = myDt.Rows(mRowcount)
                    mSqlstr = CStr(mydra.Item("Arcode"))
                    mArtel = ShowArtel(mSqlstr)
                    mydra = myDt.Rows(mRowcount)
                    mydra.BeginEdit()
                    mydra.Item("Artel") = mArtel
                    mydra.EndEdit()
                Next
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mRepName)
                myReport.Compile()
                myReport.Item("Companyname") = myCompanyName
                myReport.Item("Printname") = myUserName
                myReport.Item("ShowCondition") = mCondition
                myReport.RegData(myds)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
                myConn.Close()
            End If
            ' Product-group mode places the Pdcode test after the date range. The result is the
            ' same as the other modes' order.
            If RadioButton5.Checked = True Then
                mRepName = myReportPath & "\Rep_canceljobbypdcode.mrt"
                mCondition = Me.LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & " " & Me.LbProductgroup.Text & ": " & Me.TxtCode1.Text
                mSqlstr = "Select * From Canceljob "
                mSqlstr &= "Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & ""
                mSqlstr = mSqlstr & "  And  Pdcode ='" & SqlQuote(Me.TxtCode1.Text) & "' "
                mSqlstr &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlstr, CType(myConn, OleDb.OleDbConnection))
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlstr, CType(myConn, SqlClient.SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSqlstr, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                myds = New DataSet

                myAdapter.Fill(myds, "Canceljob")
                myDt = myds.Tables("Canceljob")
                If mChkprintdata = "P" Then
                    If myDt.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mArtel = ""
                For mRowcount = 0 To myDt.Rows.Count - 1 Step 1
                    mydra = myDt.Rows(mRowcount)
                    mSqlstr = CStr(mydra.Item("Arcode"))
                    mArtel = ShowArtel(mSqlstr)
                    mydra = myDt.Rows(mRowcount)
                    mydra.BeginEdit()
                    mydra.Item("Artel") = mArtel
                    mydra.EndEdit()
                Next
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mRepName)
                myReport.Compile()
                myReport.Item("Companyname") = myCompanyName
                myReport.Item("Printname") = myUserName
                myReport.Item("ShowCondition") = mCondition
                myReport.RegData(myds)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()
        End Try
    End Sub
   
    ''' <summary>
    ''' Returns up to four phone numbers for a customer code, joined by commas, with "-ext" added
    ''' when an extension is stored. It reuses the shared myConn, which the caller must already have
    ''' open, and it replaces the shared myCmd and mySqldr.
    ''' </summary>
    Function ShowArtel(ByVal ChkArcode As String) As String
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mcount As Integer
        Dim mSqlstr, mGetData As String
        ShowArtel = ""
        mGetData = ""
        ' The code is escaped with SqlQuote because Arcode values come from table data rather than
        ' from fixed text.
        mSqlstr = "Select * From Arphone Where Arcode='" & SqlQuote(ChkArcode) & "' "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mSqlstr
            .Connection = myConn
            mySqldr = .ExecuteReader
        End With
        mcount = 0
        ' mcount < 5 keeps only the first four rows read. Any further rows are still read through
        ' but are not added.
        Do While mySqldr.Read
            mcount += 1
            If mcount < 5 Then
                mGetData = mGetData & "," & mySqldr.Item("Arphoneno").ToString
                If mySqldr.Item("Arphoneext").ToString.Length <> 0 Then
                    mGetData = mGetData & "-" & mySqldr.Item("Arphoneext")
                End If
            End If
        Loop
        ' The reader is closed before returning, because the next row's call opens another reader
        ' on the same connection.
        mySqldr.Close()
        If mGetData.Length > 0 Then
            ' Drops the leading comma. For rows 0211 (ext 12) and 0899 (no ext), mGetData is
            ' ",0211-12,0899" and the result is "0211-12,0899"; no rows gives an empty string.
            ShowArtel = Mid(mGetData, 2, mGetData.Length)
        End If
    End Function
    ''' <summary>
    ''' Opens the lookup dialog that matches the checked mode and reads the choice from the shared
    ''' myFormParameterStrA after the modal dialog closes. A blank value leaves TxtCode1 unchanged.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        Dim f As Frm_seekpersoncode
        Dim f2 As Frm_seekcancelcode
        Dim f3 As Frm_seekpdcode
        If Me.RadioButton3.Checked = True Then
            f = New Frm_seekpersoncode
            f.Location = New Point(129, 101)
            f.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                Me.TxtCode1.Text = myFormParameterStrA
            End If
        End If
        If Me.RadioButton4.Checked = True Then
            f2 = New Frm_seekcancelcode
            f2.Location = New Point(129, 101)
            f2.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                Me.TxtCode1.Text = myFormParameterStrA
            End If
        End If
        If Me.RadioButton5.Checked = True Then
            f3 = New Frm_seekpdcode
            f3.Location = New Point(129, 101)
            f3.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                Me.TxtCode1.Text = myFormParameterStrA
            End If
        End If
    End Sub

    ''' <summary>
    ''' By-date mode: only the two dates are visible, and both are reset to today. The code text is
    ''' not cleared, but the queries for this mode never read it.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCancelcode.Visible = False
        LbPerson.Visible = False
        LbProductgroup.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        Combojobstatus.Visible = False
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now
    End Sub

    ''' <summary>
    ''' Job-status mode shows the combo, with LbBegincode as its label. PrintData reuses that
    ''' label's text when it builds the condition caption.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = True
        LbEndcode.Visible = False
        LbCancelcode.Visible = False
        LbPerson.Visible = False
        LbProductgroup.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        Combojobstatus.Visible = True
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Person mode shows TxtCode1 with the person label and seek button, and clears any code
    ''' entered under another mode.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCancelcode.Visible = False
        LbPerson.Visible = True
        LbProductgroup.Visible = False
        TxtCode1.Visible = True
        TxtCode2.Visible = False
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
        Combojobstatus.Visible = False
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Cancel-code mode uses the same single code box and seek button as person mode, under the
    ''' cancel-code label.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCancelcode.Visible = True
        LbPerson.Visible = False
        LbProductgroup.Visible = False
        TxtCode1.Visible = True
        TxtCode2.Visible = False
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
        Combojobstatus.Visible = False
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Product-group mode uses the code box and seek button under the product-group label. Like
    ''' every mode switch, it resets both dates to today.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCancelcode.Visible = False
        LbPerson.Visible = False
        LbProductgroup.Visible = True
        TxtCode1.Visible = True
        TxtCode2.Visible = False
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
        Combojobstatus.Visible = False
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub
End Class
