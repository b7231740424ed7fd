' Builds six analysis reports over job and sales tables and either previews them or opens them in
' the Stimulsoft designer. At load, the form localizes its controls from a per-form language file,
' reads the current user's rights for this form, and resets the criteria. The option buttons then
' decide which criteria controls are visible and which report PrintData produces. PrintData opens
' the shared connection and runs one query per status, per month or per job. It copies each result
' into a DataSet table shaped like the report template's data and hands that table to the report.
' The connection, command, reader and adapter are module-level objects shared with other code, and
' PrintData reuses a command object it does not create itself.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO
Imports Stimulsoft.Report
Imports MySql.Data.Types
Imports MySql.Data.MySqlClient

''' <summary>
''' Report-selection form: six option buttons pick a report, the visible criteria controls supply
''' its filters, and the toolbar or the function keys print or design it.
''' </summary>
Public Class Frm_repanalysis
    ''' <summary>
    ''' Permission flags are only ever compared against "N", so any other value, including the "Y"
    ''' default kept when no Permission row matches, leaves the related action enabled.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' User-facing messages start with built-in Thai texts. SetLanguage may overwrite them from MSG
    ''' lines keyed WAN1, WAN2, DUP, NFD and ERR, and mErrorMsg is placed in front of exception
    ''' text.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private Sub Frm_repanalysis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language steps run first so that captions, combo items and messages are in place
        ' before permissions are read and before ClearText selects the first item of each status
        ' combo.
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        ' Keeps the caption as it stands after localization.
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub


    ''' <summary>
    ''' Reads a comma-separated language file, one entry per line, and hands each entry to a shared
    ''' helper chosen by the type code in its first field. When the file is missing, the designer
    ''' captions, the combo items and the default messages are left untouched.
    ''' </summary>
    Private Sub SetLanguage()
        Dim objRsLang As StreamReader
        Dim strLine, mType, ControlName, mStr() As String
        Dim FileName As String
        ' The file name comes from the form's Name, so each form has its own file in the Language
        ' folder next to the executable.
        FileName = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not IO.File.Exists(FileName) Then
            Exit Sub
        End If
        objRsLang = File.OpenText(FileName)
        Try
            strLine = objRsLang.ReadLine
            ' Both status combos are emptied once per load, before any CMB entry is processed.
            ' ClearText later selects index 0, which requires each list to hold at least one item
            ' by then.
            ComboBeginstatus.Items.Clear()
            ComboEndstatus.Items.Clear()
            Do While Not strLine Is Nothing
                ' mStr(0) holds the type code, and the whole array is passed on, so each helper
                ' reads the remaining positions itself.
                mStr = Split(strLine, ",")
                mType = Trim(mStr(0))

                ' These six type codes share one helper, the only one that also receives the
                ' form's ToolTip component.
                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mStr)
                End If

                If mType = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mStr)
                End If
                If mType = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mStr)
                End If
                If mType = "FRM" Then
                    Call ShowLangForm(Me, mStr)
                End If
                If mType = "TST" Or mType = "TSP" Then
                    Call ShowLangToolStrip(Me, mStr)
                End If
                ' An MSG entry replaces a message field only when its key in mStr(1) matches one
                ' of these five; other keys are ignored.
                If mType = "MSG" Then
                    If mStr(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(mStr(1), mStr)
                    If mStr(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(mStr(1), mStr)
                    If mStr(1) = "DUP" Then mDupMsg = ShowLangMSG(mStr(1), mStr)
                    If mStr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mStr(1), mStr)
                    If mStr(1) = "ERR" Then mErrorMsg = ShowLangMSG(mStr(1), mStr)
                End If
                strLine = objRsLang.ReadLine
                ' Trim of Nothing gives an empty string in Visual Basic, so reading stops both at
                ' end of file and at the first blank line; entries after a blank line are never
                ' applied.
                If Trim(strLine).Length = 0 Then Exit Do
            Loop
            objRsLang.Close()
        Finally
            ' Dispose runs even when a helper throws part-way through the file; the reader was
            ' opened before the Try, so it is set by the time this runs.
            If Not objRsLang Is Nothing Then objRsLang.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Creates the shared connection and command for the provider chosen by myDatabasetype (0
    ''' OleDb, 1 SQL Server client, 2 MySQL). It then reads this user's Permission row for this form
    ''' and disables the print and design toolbar items whose rights are "N". Any other
    ''' myDatabasetype value keeps whatever shared objects were assigned before. Errors are shown
    ''' with mErrorMsg and leave the default rights in place.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New Data.OleDb.OleDbConnection
                myCmd = New Data.OleDb.OleDbCommand
            Case 1
                myConn = New Data.SqlClient.SqlConnection
                myCmd = New Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mCommand As String = ""
        Dim mFormname As String
        mFormname = Me.Name
        Try
            With myConn
                ' The shared connection may still be open from earlier use, and ADO.NET refuses a
                ' new connection string on an open connection, so it is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The row is chosen by the form's Name rather than its caption, so renaming the form
            ' in the designer changes which permission row applies.
            mCommand = "Select * From Permission " _
                        & "Where Usercode='" & myUserCode & "' "
            mCommand = mCommand _
                        & "And Formname='" & mFormname & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mCommand
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used; with no row, the "Y" defaults stay and the
            ' toolbar items keep their designer state.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so a lower-case "n" in the table disables an action just
                ' like "N".
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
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
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts for the form. Enter and Down send Tab and Up sends Shift+Tab, so the
    ''' arrow keys move focus between criteria fields in whatever control has focus.
    ''' </summary>
    Private Sub Frm_repanalysis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            Call SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            Call SendKeys.SendWait("+{Tab}")
        End If
        ' F4 resets the criteria, and F5 and F6 go through PrintData, so the permission checks
        ' there apply to keys as well as to the toolbar; F9 closes the form.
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
            Call Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            ' The caption becomes whatever SwitchMode returns for the current caption.
            Me.Text = SwitchMode(Me.Text)
        End If
        ' Ctrl+L opens the language editor for this form and passes the form name through the
        ' shared myFormParameterStrA; nothing happens when myVersion is "SS". The comparison binds
        ' tighter than And, so this reads as e.Control And (KeyCode = L).
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                Exit Sub
            End If

            myFormParameterStrA = Me.Name
            Dim Newform = New Frm_language
            Newform.Location = New Point(129, 101)
            Newform.ShowDialog()

        End If

    End Sub

    Private Sub Frm_repanalysis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled, because KeyDown has already turned that key into a
        ' Tab.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Restores the default criteria: the by-day report is selected, both dates are set to now, the
    ''' job-number boxes and status combos are hidden and emptied, and the year box is filled with
    ''' the current year in its displayed form.
    ''' </summary>
    Private Sub ClearText()
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Txtdaybegin.Visible = True
        ' Both dates start at the current moment, so the default range covers only today.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        TxtCodeBegin.Visible = False
        TxtCodeEnd.Visible = False
        TxtCodeBegin.Text = ""
        TxtCodeEnd.Text = ""
        ComboBeginstatus.Visible = False
        ComboEndstatus.Visible = False
        ' Selecting index 0 needs each status combo to hold at least one item at this point; at
        ' load, SetLanguage runs just before this.
        ComboBeginstatus.SelectedIndex = 0
        ComboEndstatus.SelectedIndex = 0
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtYears.Visible = False
        ' Years below 2500 get 543 added for display, so 2024 shows as 2567; a system year already
        ' at or above 2500 is shown unchanged. PrintData reverses this by subtracting 543 from any
        ' year above 2500.
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Call Me.Close()
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' Builds and shows the report chosen by the option buttons; "P" previews it, and any other
    ''' value opens the report designer. Each option fills one DataSet table whose columns come from
    ''' a template query and whose rows come from per-status, per-month or per-job queries. It then
    ''' loads the .mrt template from myReportPath, sets the header variables, registers the data and
    ''' shows the result.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Rights from CleckPermission are checked again here because the function keys reach
        ' PrintData even when the toolbar items are disabled.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Only the connection is created here. myCmd keeps whatever command object was last
        ' assigned, so that object must belong to the same provider; this holds when it was last
        ' set by CleckPermission with the same myDatabasetype.
        Select Case myDatabasetype
            Case 0
                myConn = New Data.OleDb.OleDbConnection
            Case 1
                myConn = New Data.SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim myReport As New StiReport()
        Dim strSql As String = ""
        Dim mReportfile As String
        Try
            ' The wait cursor is reset in Finally, and also before each not-found message so the
            ' message box shows a normal cursor.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' Same close-before-reassign step as in CleckPermission.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' By-day option: one row per job status, holding the count of jobs whose Days value
            ' falls in the chosen date range and whose current status has that code.
            If RadioButton1.Checked = True Then
                mReportfile = myReportPath & "\Rep_analysisbyday.mrt"
                ' This query is filtered on a fixed Docno value and is used for its result shape:
                ' the aliases give the table the Codestatus, Currstatuss and Totalcount columns
                ' the template binds to.
                strSql = " Select  Comments As Codestatus,Currstatus As Currstatuss, Totalall As Totalcount "
                strSql = strSql & " From Jobhead  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New Data.OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New Data.OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New Data.SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New Data.SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                ' Fill runs the template query and creates the "Jobhead" table inside myDs; the
                ' rows below are added to it, and the report receives it.
                Dim myDs As New DataSet
                myAdapter.Fill(myDs, "Jobhead")
                Dim mObjRow As DataRow
                Dim I As Integer
                Dim mCodestatus, mCurrstatus, mCurrstatuss, mCurrvalue As String
                Dim mCntvalue As Integer
                ' Twelve fixed status codes become the twelve report rows in this order. The short
                ' code is matched against Currstatus in the database, while the code with its
                ' English name and the Thai text go to the report. The Thai text is set only when
                ' myLanguage is "TH"; otherwise Currstatuss stays empty.
                For I = 0 To 11
                    mCodestatus = ""
                    mCurrstatus = ""
                    mCurrstatuss = ""
                    mCntvalue = 0
                    If I = 0 Then
                        mCodestatus = "BJ"
                        mCurrstatus = "BJ (Begin Job)"
                        If myLanguage = "TH" Then mCurrstatuss = "ออกใบรับงาน"
                    ElseIf I = 1 Then
                        mCodestatus = "EA"
                        mCurrstatus = "EA (Engineer Assigned)"
                        If myLanguage = "TH" Then mCurrstatuss = "กำหนดช่างผู้รับผิดชอบงาน"
                    ElseIf I = 2 Then
                        mCodestatus = "QT"
                        mCurrstatus = "QT (Quotation)"
                        If myLanguage = "TH" Then mCurrstatuss = "เสนอราคาให้ลูกค้า"
                    ElseIf I = 3 Then
                        mCodestatus = "CL"
                        mCurrstatus = "CL (Cancel)"
                        If myLanguage = "TH" Then mCurrstatuss = "ยกเลิกงาน"
                    ElseIf I = 4 Then
                        mCodestatus = "PD"
                        mCurrstatus = "PD (Pending)"
                        If myLanguage = "TH" Then mCurrstatuss = "งานอยู่ในระหว่างซ่อม"
                    ElseIf I = 5 Then
                        mCodestatus = "WT"
                        mCurrstatus = "WT (Waiting)"
                        If myLanguage = "TH" Then mCurrstatuss = "รออะไหล่"
                    ElseIf I = 6 Then
                        mCodestatus = "HG"
                        mCurrstatus = "HG (Hold Good)"
                        If myLanguage = "TH" Then mCurrstatuss = "ยึดเครื่องในสภาพที่ดี"
                    ElseIf I = 7 Then
                        mCodestatus = "HB"
                        mCurrstatus = "HB (Hold Bad)"
                        If myLanguage = "TH" Then mCurrstatuss = "ยึดเครื่องในสภาพที่เสีย"
                    ElseIf I = 8 Then
                        mCodestatus = "RC"
                        mCurrstatus = "RC (Repair Complete)"
                        If myLanguage = "TH" Then mCurrstatuss = "งานซ่อมเสร็จ"
                    ElseIf I = 9 Then
                        mCodestatus = "C1"
                        mCurrstatus = "C1 (Call Customer)"
                        If myLanguage = "TH" Then mCurrstatuss = "แจ้งลูกค้าให้ทราบว่างานเสร็จแล้ว"
                    ElseIf I = 10 Then
                        mCodestatus = "WC"
                        mCurrstatus = "WC (Wait Customer)"
                        If myLanguage = "TH" Then mCurrstatuss = "รอลูกค้ามารับ"
                    ElseIf I = 11 Then
                        mCodestatus = "DC"
                        mCurrstatus = "DC (Data Close)"
                        If myLanguage = "TH" Then mCurrstatuss = "ปิดงาน"
                    End If
                    ' Counts the jobs with this status whose Days value lies between the two
                    ' dates; SeekDate supplies each date in the text form that is spliced into the
                    ' SQL.
                    strSql = "Select  Count(Docno) As Docnos  From Jobhead "
                    strSql = strSql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    strSql = strSql & " And  Currstatus ='" & mCodestatus & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    ' COUNT without GROUP BY returns a single row, so HasRows is true and a status
                    ' with no jobs gets 0 instead of being skipped.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mCntvalue = mySqldr.Item("Docnos")
                    Else
                        mCntvalue = 0
                    End If
                    ' The reader is closed on each pass because the shared connection carries one
                    ' open reader at a time and the next ExecuteReader reuses it.
                    mySqldr.Close()

                    ' Codestatus receives the code with its English name and Currstatuss the Thai
                    ' text; the bare status code is not stored in the row.
                    mObjRow = myDs.Tables("Jobhead").NewRow
                    mObjRow("Codestatus") = mCurrstatus
                    mObjRow("Currstatuss") = mCurrstatuss
                    mObjRow("Totalcount") = mCntvalue
                    myDs.Tables("Jobhead").Rows.Add(mObjRow)
                Next I
                ' The empty-table check applies only to previews; in design mode the template
                ' opens even with no rows.
                If mChkprintdata = "P" Then
                    If myDs.Tables("Jobhead").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                ' The template is loaded and compiled before its variables are assigned, so the
                ' assignments go to the compiled report that Show and Design then use.
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportfile)
                myReport.Compile()
                ' Showcondition prints the on-screen labels and dates as the report's selection
                ' criteria.
                myReport("Showcondition") = Label1.Text & ": " & Txtdaybegin.Text & "  " & Label2.Text & ": " & Txtdayend.Text & " "
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName
                myReport.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If
            ' Jobs-per-month option: twelve rows for the chosen year, each holding the number of
            ' jobs whose Days value falls in that month.
            If RadioButton2.Checked = True Then
                Dim mYear As String
                ' TxtYears.Text is compared and subtracted as a number through implicit
                ' conversion, so "2567" gives mYear "2024"; a year of 2500 or less is used as
                ' typed. Text that is not a number throws here and is reported by the Catch at the
                ' end.
                If TxtYears.Text > 2500 Then
                    mYear = (TxtYears.Text - 543)
                Else
                    mYear = TxtYears.Text
                End If
                mReportfile = myReportPath & "\Rep_analysisjobbyyear.mrt"
                strSql = " Select Arname as Years,Totalcost As Totalcount  "
                strSql = strSql & " From Jobhead  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New Data.OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New Data.OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New Data.SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New Data.SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                Dim myDs As New DataSet
                myAdapter.Fill(myDs, "Jobhead")
                Dim mObjRow As DataRow
                Dim J As Integer
                Dim mCodemonth, mCurrmonth, mCurrvalue, mMonthyear As String
                Dim mCntvalue As Integer
                ' One query runs per month, so each report makes twelve round trips.
                For J = 1 To 12
                    ' Months are zero-padded for the label, so J = 3 gives "03" and the row label
                    ' "03/2567", while the SQL compares Month(Days) with the plain number.
                    If J < 10 Then
                        mCodemonth = "0" & J
                    Else
                        mCodemonth = J
                    End If
                    ' Year() and Month() are applied to the Days column inside the SQL, so these
                    ' queries need a database that offers both functions.
                    strSql = "Select  Count(Docno) As Docnos  From Jobhead "
                    strSql = strSql & " Where Year(Days) =" & mYear & "  "
                    strSql = strSql & " And Month(Days) =" & J & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    ' COUNT returns one row even for an empty month, so all twelve months appear,
                    ' with 0 where no job exists.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mObjRow = myDs.Tables("Jobhead").NewRow
                        ' The label uses the displayed year from TxtYears, not the converted mYear
                        ' used in the query.
                        mObjRow("Years") = mCodemonth & "/" & TxtYears.Text
                        mObjRow("Totalcount") = mySqldr.Item("Docnos")
                        myDs.Tables("Jobhead").Rows.Add(mObjRow)
                    End If
                    mySqldr.Close()
                Next J
                If mChkprintdata = "P" Then
                    If myDs.Tables("Jobhead").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportfile)
                myReport.Compile()
                myReport("Showcondition") = Label5.Text & ": " & TxtYears.Text & " "
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName
                myReport.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If
            ' Service-income option: for each month of the chosen year, the summed Amount from
            ' View_jobbill, limited by the Paytype, Sttype and Salestatus conditions below.
            If RadioButton3.Checked = True Then
                Dim mYear As String
                If TxtYears.Text > 2500 Then
                    mYear = (TxtYears.Text - 543)
                Else
                    mYear = TxtYears.Text
                End If
                mReportfile = myReportPath & "\Rep_analysisbyserviceyear.mrt"
                ' The template query on Jobbillhead gives the Years and Totalsale columns; the
                ' table is named "Jobbillhead", and the loop adds its rows under that same name.
                strSql = " Select Arname as Years,Totalcost As Totalsale "
                strSql = strSql & " From Jobbillhead  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New Data.OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New Data.OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New Data.SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New Data.SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                Dim myDs As New DataSet
                myAdapter.Fill(myDs, "Jobbillhead")
                Dim mObjRow As DataRow
                Dim J As Integer
                Dim mCodemonth, mCurrmonth, mCurrvalue, mMonthyear As String
                Dim mCntvalue As Integer
                For J = 1 To 12
                    If J < 10 Then
                        mCodemonth = "0" & J
                    Else
                        mCodemonth = J
                    End If
                    ' Sums Amount for the month from View_jobbill, using that view's Days column
                    ' for both the year and the month.
                    strSql = "Select  Sum(Amount) As Amounts  From View_jobbill "
                    strSql = strSql & " Where Year(Days) =" & mYear & "  "
                    strSql = strSql & " And Month(Days) =" & J & " "
                    ' Only Paytype '2' or '3' with Sttype '2' is summed, and Salestatus '3' is
                    ' excluded; the parentheses keep the Or from overriding the other conditions.
                    strSql = strSql & " And (Paytype ='2' Or Paytype ='3') "
                    strSql = strSql & " And Sttype ='2' "
                    strSql = strSql & " And Salestatus <>'3' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mObjRow = myDs.Tables("Jobbillhead").NewRow
                        mObjRow("Years") = mCodemonth & "/" & TxtYears.Text
                        ' SUM over no rows gives NULL, which becomes 0.0 so that every month still
                        ' carries a numeric total.
                        If Not IsDBNull(mySqldr.Item("Amounts")) Then
                            mObjRow("Totalsale") = mySqldr.Item("Amounts")
                        Else
                            mObjRow("Totalsale") = 0.0
                        End If

                        myDs.Tables("Jobbillhead").Rows.Add(mObjRow)
                    End If
                    mySqldr.Close()
                Next J
                If mChkprintdata = "P" Then
                    If myDs.Tables("Jobbillhead").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportfile)
                myReport.Compile()
                myReport("Showcondition") = Label5.Text & ": " & TxtYears.Text & " "
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName
                myReport.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If
            ' Sales option: for each month, the sum of Salehead.Totalall for the chosen year,
            ' excluding Salestatus '3', with NULL sums shown as 0.
            If RadioButton4.Checked = True Then
                Dim mYear As String
                If TxtYears.Text > 2500 Then
                    mYear = (TxtYears.Text - 543)
                Else
                    mYear = TxtYears.Text
                End If
                mReportfile = myReportPath & "\Rep_analysisbysaleyear.mrt"
                strSql = " Select Arname as Years ,Totalall As Totalalls  "
                strSql = strSql & " From Salehead  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New Data.OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New Data.OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New Data.SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New Data.SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                Dim myDs As New DataSet
                myAdapter.Fill(myDs, "Salehead")
                Dim mObjRow As DataRow
                Dim J As Integer
                Dim mCodemonth, mCurrmonth, mCurrvalue, mMonthyear As String
                Dim mCntvalue As Integer
                For J = 1 To 12
                    If J < 10 Then
                        mCodemonth = "0" & J
                    Else
                        mCodemonth = J
                    End If
                    ' Same month-by-month pattern as the service option, but over Salehead and
                    ' under the Totalalls alias that the template query also uses.
                    strSql = "Select  Sum(Totalall) As Totalalls From Salehead "
                    strSql = strSql & " Where Year(Days) =" & mYear & "  "
                    strSql = strSql & " And Month(Days) =" & J & " "
                    strSql = strSql & " And Salestatus <>'3' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mObjRow = myDs.Tables("Salehead").NewRow
                        mObjRow("Years") = mCodemonth & "/" & TxtYears.Text
                        If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                            mObjRow("Totalalls") = mySqldr.Item("Totalalls")
                        Else
                            mObjRow("Totalalls") = 0.0
                        End If

                        myDs.Tables("Salehead").Rows.Add(mObjRow)
                    End If
                    mySqldr.Close()
                Next J

                If mChkprintdata = "P" Then
                    If myDs.Tables("Salehead").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportfile)
                myReport.Compile()
                myReport("Showcondition") = Label5.Text & ": " & TxtYears.Text
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName
                myReport.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If
            ' Combined option: for each month, the Salehead total plus the Jobbillhead total, each
            ' read by its own query and added together before the row is written.
            If RadioButton5.Checked = True Then
                Dim mYear As String
                If TxtYears.Text > 2500 Then
                    mYear = (TxtYears.Text - 543)
                Else
                    mYear = TxtYears.Text
                End If
                mReportfile = myReportPath & "\Rep_analysisbysaleallyear.mrt"
                strSql = " Select Arname as Years ,Totalall As Totalalls "
                strSql = strSql & " From Salehead  Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New Data.OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New Data.OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New Data.SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New Data.SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                Dim myDs As New DataSet
                myAdapter.Fill(myDs, "Salehead")
                Dim mObjRow As DataRow
                Dim J As Integer
                Dim mCodemonth, mCurrmonth, mCurrvalue, mMonthyear As String
                ' These are Decimal here, unlike the Integer counts of the other options, so money
                ' amounts keep their fractions when added.
                Dim mCntvalue, mTotalsale, mTotalserv As Decimal
                For J = 1 To 12
                    If J < 10 Then
                        mCodemonth = "0" & J
                    Else
                        mCodemonth = J
                    End If
                    ' Both totals are reset each month so that a month whose sum is NULL or
                    ' missing does not inherit the previous month's figure.
                    mTotalsale = 0
                    mTotalserv = 0
                    mCntvalue = 0
                    ' Sales half of the month's total, using the same filter as the sales option.
                    strSql = "Select  Sum(Totalall) As Totalalls From Salehead "
                    strSql = strSql & " Where Year(Days) =" & mYear & "  "
                    strSql = strSql & " And Month(Days) =" & J & " "
                    strSql = strSql & " And Salestatus <>'3' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                            mTotalsale = (mySqldr.Item("Totalalls"))
                        Else
                            mTotalsale = 0
                        End If
                    End If
                    mySqldr.Close()

                    ' Job bills count here unless Paytype is '4' or Salestatus is '3'; this filter
                    ' is wider than the service option's, which keeps only Paytype '2' and '3'.
                    strSql = "Select  Sum(Totalall) As Totalalls From Jobbillhead "
                    strSql = strSql & " Where Year(Days) =" & mYear & "  "
                    strSql = strSql & " And Month(Days) =" & J & " "
                    strSql = strSql & " And Paytype <>'4'  "
                    strSql = strSql & " And Salestatus <>'3' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Not IsDBNull(mySqldr.Item("Totalalls")) Then
                            mTotalserv = (mySqldr.Item("Totalalls"))
                        Else
                            mTotalserv = 0
                        End If
                    End If
                    mySqldr.Close()

                    ' A row is added for every month whether or not either sum was found: sales of
                    ' 1500.00 and bills of 250.50 give 1750.50, and two NULL sums give 0.
                    mObjRow = myDs.Tables("Salehead").NewRow
                    mObjRow("Years") = mCodemonth & "/" & TxtYears.Text
                    mObjRow("Totalalls") = mTotalsale + mTotalserv
                    myDs.Tables("Salehead").Rows.Add(mObjRow)
                Next J
                If mChkprintdata = "P" Then
                    If myDs.Tables("Salehead").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportfile)
                myReport.Compile()
                myReport("Showcondition") = Label5.Text & ": " & TxtYears.Text
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName
                myReport.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If
            ' Turnaround option: for each job number in the entered range, finds the latest entry
            ' of the begin status and the latest entry of the end status, then reports the days,
            ' hours and minutes between them.
            If RadioButton6.Checked = True Then
                mReportfile = myReportPath & "\Rep_analysisjobbytime.mrt"
                ' Template query on View_jobstatus. The same source columns are aliased twice,
                ' once for begin and once for end, and Arname is reused to create a Totaldatetime
                ' column, so the table gets every column the template expects.
                strSql = "Select Docno ,Arcode ,Artitle ,Arname , Jobstatus As Jobstatusbegin , Jobday As Jobdaybegin ,Jobtime As Jobtimebegin ,"
                strSql = strSql & " Jobstatus As Jobstatusend ,Jobday As Jobdayend ,Jobtime As Jobtimeend ,Arname As Totaldatetime "
                strSql = strSql & " From View_jobstatus  Where Docno='Blank' "
                strSql = strSql & " Order By Docno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New Data.OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New Data.OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New Data.SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New Data.SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                Dim myDs As New DataSet
                myAdapter.Fill(myDs, "View_jobstatus")
                Dim mObjRow As DataRow

                ' Lists the jobs in the range with their customer fields, in Docno order; this
                ' list drives the per-job loop below.
                strSql = "Select Docno ,Arcode ,Artitle ,Arname "
                ' The entered job numbers are compared as quoted strings with BETWEEN; single
                ' quotes in them are doubled before the values are placed in the SQL.
                strSql = strSql & " From Jobhead  Where Docno Between '" & Replace(TxtCodeBegin.Text, "'", "''") & "'  And '" & Replace(TxtCodeEnd.Text, "'", "''") & "'  "
                strSql = strSql & " Order By Docno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New Data.OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New Data.OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New Data.SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New Data.SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                Dim myDsbegin As New DataSet
                myAdapter.Fill(myDsbegin, "Jobhead")

                ' These variables are reused for every job. The two dates are read only when both
                ' status texts were found for the current job, which is also when both dates were
                ' set.
                Dim I As Integer
                Dim mJobstatusbegin, mJobstatusend, mJobtimebegin, mJobtimeend As String
                Dim mJobdatebegin, mJobdateend As Date
                Dim mTotalday As Integer = 0
                Dim mTotalhour As Integer = 0
                Dim mTotalminute As Integer = 0
                Dim mTotaldatetime As String
                Dim mTotaltime As Decimal
                ' Two status lookups run for each job in the range, so a range of n jobs costs 2n
                ' queries.
                For I = 0 To myDsbegin.Tables("Jobhead").Rows.Count - 1
                    mJobstatusbegin = ""
                    mJobstatusend = ""
                    mJobtimebegin = ""
                    mJobtimeend = ""
                    mTotaltime = 0
                    ' The first two characters of the begin combo's text serve as the status code,
                    ' so a text starting with "PD" looks up "PD".
                    strSql = "Select  Jobday,Jobtime,Jobstatus From View_jobstatus "
                    strSql = strSql & " Where Docno ='" & myDsbegin.Tables("Jobhead").Rows(I).Item("Docno") & "'  "
                    strSql = strSql & " And Jobstatus ='" & Mid(ComboBeginstatus.Text, 1, 2) & "' "
                    strSql = strSql & "  Group By Jobday,Jobtime,Jobstatus "
                    ' Grouping on all three columns and then ordering by date and time descending
                    ' puts the latest entry of that status first. Read takes only that row, so
                    ' earlier visits to the same status are ignored.
                    strSql = strSql & "  Order By Max(Jobday)  DESC ,Max(Jobtime)  DESC"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    ' When the job never had this status, mJobstatusbegin stays empty and the job
                    ' is left out below.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mJobstatusbegin = mySqldr.Item("Jobstatus")
                        mJobdatebegin = mySqldr.Item("Jobday")
                        mJobtimebegin = mySqldr.Item("Jobtime")
                    End If
                    mySqldr.Close()

                    ' Same lookup for the end status, using the first two characters of the end
                    ' combo's text.
                    strSql = "Select  Jobday,Jobtime,Jobstatus From View_jobstatus "
                    strSql = strSql & " Where Docno ='" & myDsbegin.Tables("Jobhead").Rows(I).Item("Docno") & "'  "
                    strSql = strSql & " And Jobstatus ='" & Mid(ComboEndstatus.Text, 1, 2) & "' "
                    strSql = strSql & "  Group By Jobday,Jobtime,Jobstatus "
                    strSql = strSql & "  Order By Max(Jobday)  DESC ,Max(Jobtime) DESC "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mJobstatusend = mySqldr.Item("Jobstatus")
                        mJobdateend = mySqldr.Item("Jobday")
                        mJobtimeend = mySqldr.Item("Jobtime")
                    End If
                    mySqldr.Close()

                    ' Reset for each job so that a skipped job does not leave the previous job's
                    ' duration behind.
                    mTotalday = 0
                    mTotalhour = 0
                    mTotalminute = 0
                    ' A row is written only when both statuses were found for the job; jobs
                    ' missing either one are dropped from the report.
                    If mJobstatusbegin <> "" And mJobstatusend <> "" Then
                        mTotalday = DateDiff(DateInterval.Day, mJobdatebegin, mJobdateend)
                        ' Jobtime is read as text, with hours in characters 1 to 2 and minutes in
                        ' characters 4 to 5, that is an "HH:MM" layout. Any other layout makes
                        ' CInt fail, which ends the whole report through the Catch.
                        mTotalhour = CInt(Mid(mJobtimeend, 1, 2)) - CInt(Mid(mJobtimebegin, 1, 2))
                        mTotalminute = CInt(Mid(mJobtimeend, 4, 2)) - CInt(Mid(mJobtimebegin, 4, 2))
                        ' Negative parts borrow from the next larger unit. Begin on day 1 at 14:50
                        ' and end on day 3 at 09:20 give 2 days, -5 hours and -30 minutes. The
                        ' minutes become 30 with -6 hours, then the hours become 18 with 1 day,
                        ' giving 1 day 18 hours 30 minutes.
                        If mTotalminute < 0 Then
                            mTotalminute = 60 + mTotalminute
                            mTotalhour = mTotalhour - 1
                        End If
                        If mTotalhour < 0 Then
                            mTotalhour = 24 + mTotalhour
                            mTotalday = mTotalday - 1
                        End If

                        mObjRow = myDs.Tables("View_jobstatus").NewRow
                        mObjRow("Docno") = myDsbegin.Tables("Jobhead").Rows(I).Item("Docno")
                        mObjRow("Arcode") = myDsbegin.Tables("Jobhead").Rows(I).Item("Arcode")
                        mObjRow("Artitle") = myDsbegin.Tables("Jobhead").Rows(I).Item("Artitle")
                        mObjRow("Arname") = myDsbegin.Tables("Jobhead").Rows(I).Item("Arname")
                        mObjRow("Jobstatusbegin") = mJobstatusbegin
                        mObjRow("Jobdaybegin") = mJobdatebegin
                        mObjRow("Jobtimebegin") = mJobtimebegin
                        mObjRow("Jobstatusend") = mJobstatusend
                        mObjRow("Jobdayend") = mJobdateend
                        mObjRow("Jobtimeend") = mJobtimeend
                        ' The duration text uses fixed Thai unit words whatever myLanguage is set
                        ' to.
                        mObjRow("Totaldatetime") = mTotalday & " วัน " & mTotalhour & " ชั่วโมง " & mTotalminute & " นาที"
                        myDs.Tables("View_jobstatus").Rows.Add(mObjRow)
                    End If
                Next I
                If mChkprintdata = "P" Then
                    If myDs.Tables("View_jobstatus").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportfile)
                myReport.Compile()
                ' Showcondition lists the job-number range and both selected status texts as the
                ' printed criteria.
                myReport("Showcondition") = Label1.Text & ": " & TxtCodeBegin.Text & "  " & Label2.Text & ": " & TxtCodeEnd.Text & Label3.Text & ": " & ComboBeginstatus.Text & "  " & Label4.Text & ": " & ComboEndstatus.Text
                myReport("Companyname") = myCompanyName
                myReport("Companytel") = myCompanyTel
                myReport("Printname") = myUserName
                myReport.RegData(myDs)

                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

        Catch ex As Exception
            ' A failure anywhere in a branch, including bad year or time text, aborts the whole
            ' report with one message. Finally then restores the cursor and closes the connection,
            ' and it also runs after the early Exit Sub paths.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each option handler shows only the criteria its report reads; the by-day report uses the two
    ''' date pickers captioned by Label1 and Label2.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Visible = True
        Label2.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYears.Visible = False
        TxtCodeBegin.Visible = False
        TxtCodeEnd.Visible = False
        TxtCodeBegin.Text = ""
        TxtCodeEnd.Text = ""
        ComboBeginstatus.Visible = False
        ComboEndstatus.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
    End Sub

    ''' <summary>
    ''' The year-based options 2 to 5 show TxtYears with Label5 and refill it with the current
    ''' display year on every click, replacing any year typed before.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Visible = False
        Label2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
        TxtCodeBegin.Visible = False
        TxtCodeEnd.Visible = False
        TxtCodeBegin.Text = ""
        TxtCodeEnd.Text = ""
        ComboBeginstatus.Visible = False
        ComboEndstatus.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True
        Label6.Visible = False
        Label7.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Visible = False
        Label2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
        TxtCodeBegin.Visible = False
        TxtCodeEnd.Visible = False
        TxtCodeBegin.Text = ""
        TxtCodeEnd.Text = ""
        ComboBeginstatus.Visible = False
        ComboEndstatus.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True
        Label6.Visible = False
        Label7.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label1.Visible = False
        Label2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
        TxtCodeBegin.Visible = False
        TxtCodeEnd.Visible = False
        TxtCodeBegin.Text = ""
        TxtCodeEnd.Text = ""
        ComboBeginstatus.Visible = False
        ComboEndstatus.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True
        Label6.Visible = False
        Label7.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
    End Sub

    Private Sub RadioButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Label1.Visible = False
        Label2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
        TxtCodeBegin.Visible = False
        TxtCodeEnd.Visible = False
        TxtCodeBegin.Text = ""
        TxtCodeEnd.Text = ""
        ComboBeginstatus.Visible = False
        ComboEndstatus.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True
        Label6.Visible = False
        Label7.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
    End Sub

    ''' <summary>
    ''' The turnaround option shows the job-number boxes, their lookup buttons and both status
    ''' combos with their labels, and hides the date pickers. Label1 and Label2 now caption the
    ''' job-number range instead of the dates.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Label1.Visible = True
        Label2.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = False
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
        TxtCodeBegin.Visible = True
        TxtCodeEnd.Visible = True
        TxtCodeBegin.Text = ""
        TxtCodeEnd.Text = ""
        ComboBeginstatus.Visible = True
        ComboEndstatus.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True
    End Sub


    ''' <summary>
    ''' Opens the job lookup modally and takes the chosen job number from the shared
    ''' myFormParameterStrA; a blank result leaves the box unchanged. It acts only while the
    ''' turnaround option is selected.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        If RadioButton6.Checked = True Then
            Dim newForm = New Frm_seekjob
            newForm.Location = New Point(129, 101)
            newForm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCodeBegin.Text = myFormParameterStrA
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same lookup for the end of the range, writing the chosen job number into TxtCodeEnd.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        If RadioButton6.Checked = True Then
            Dim newForm = New Frm_seekjob
            newForm.Location = New Point(129, 101)
            newForm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCodeEnd.Text = myFormParameterStrA
            End If
        End If
    End Sub


End Class
