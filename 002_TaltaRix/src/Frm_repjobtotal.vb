' Builds one of ten summary reports over Jobhead job records, chosen by RadioButton1 to
' RadioButton10 and filtered by a date range plus, per report, a status, type, person, brand or
' product value. Load applies the form's language file, reads the user's Permission row to gate
' printing and designing, then resets the filters. Radio clicks only switch which filter controls
' are visible; PrintData reads the controls of the checked button, queries through the shared
' myConn, fills customer phones via ShowArtel for four reports, and hands the DataSet to a
' Stimulsoft template for preview or design.
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_repjobtotal

    ''' <summary>
    ''' Permission flags, each "Y" or "N" once CleckPermission has read them; they start as "Y", so
    ''' a user with no Permission row for this form may open, print and design.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Default message texts; SetLanguage replaces each one when the language file has an MSG line
    ''' with the matching key (ERR, WAN1, WAN2, NFD, DUP). mErrorMsg is always shown as a prefix to
    ''' an exception's Message.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Order matters: SetLanguage must run before ClearText, because ClearText sets SelectedIndex =
    ''' 0 on each combo and that throws on a combo with no items; mFormtext is read after
    ''' SetLanguage has had the chance to change Me.Text.
    ''' </summary>
    Private Sub Frm_repjobtotal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        ' Runs before ClearText so that, when the Permission row says so, the Print and Design
        ' tool strip items are already disabled by the time the form is first shown.
        CleckPermission()
        ClearText()


    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the application folder line by line; each line is
    ''' comma-separated, and its first field is a tag that picks which helper applies the rest of
    ''' the line to controls, the form, the tool strip or this form's message fields.
    ''' </summary>
    Private Sub SetLanguage()

        Dim mPath As String
        Dim FileToOpen As String
        Dim readFile As System.IO.StreamReader
        Dim ReadString As String
        Dim mType As String
        Dim mItemArray() As String

        mPath = Application.StartupPath & "\Language"

        FileToOpen = mPath & "\" & Me.Name & ".ns"

        ' Without a language file the designer texts and the designer's combo items stay
        ' untouched, since the clearing below is skipped.
        If System.IO.File.Exists(FileToOpen) = False Then
            Exit Sub
        End If
        ' The five combos are emptied before reading, so after this point their items are whatever
        ' processing the file adds; ClearText later needs at least one item in each.
        ComboPaytype.Items.Clear()
        ComboCurrstatus.Items.Clear()
        ComboJobtype.Items.Clear()
        ComboServicetype.Items.Clear()
        ComboTaxtype.Items.Clear()

        readFile = System.IO.File.OpenText(FileToOpen)

        Try
            ReadString = readFile.ReadLine()
            While Not ReadString Is Nothing
                ' A line such as "MSG,NFD,..." splits into tag MSG and key NFD; the remaining
                ' fields are left to the ShowLang helpers to interpret.
                mItemArray = Split(ReadString, ",")
                mType = Trim(mItemArray(0))
                ' LAB, BTN, CHB, TOT, GRB and TAB all go to ShowLangText; RBT, CMB, FRM and
                ' TST/TSP have their own helpers. Unrecognised tags, including the empty tag of a
                ' blank first line, are skipped.
                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mItemArray)
                End If
                If mType = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mItemArray)
                End If
                If mType = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mItemArray)
                End If

                If mType = "FRM" Then
                    Call ShowLangForm(Me, mItemArray)
                End If
                If mType = "TST" Or mType = "TSP" Then
                    Call ShowLangToolStrip(Me, mItemArray)
                End If
                ' For MSG lines the second field selects which message field is overwritten;
                ' unknown keys are ignored. An MSG line with no second field makes mItemArray(1)
                ' throw, and since this Try has only a Finally the exception leaves SetLanguage
                ' and the Load handler.
                If mType = "MSG" Then
                    If mItemArray(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(mItemArray(1), mItemArray)
                    If mItemArray(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(mItemArray(1), mItemArray)
                    If mItemArray(1) = "DUP" Then mDupMsg = ShowLangMSG(mItemArray(1), mItemArray)
                    If mItemArray(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mItemArray(1), mItemArray)
                    If mItemArray(1) = "ERR" Then mErrorMsg = ShowLangMSG(mItemArray(1), mItemArray)
                End If

                ReadString = readFile.ReadLine()
                ' The loop ends at end of file, where ReadLine returns Nothing and Trim turns it
                ' into an empty string, or at the first blank line after the opening one; lines
                ' after a blank line are never read.
                If Trim(ReadString).Length = 0 Then Exit While
            End While
            readFile.Close()
        Finally
            If Not readFile Is Nothing Then
                readFile.Dispose()
            End If
        End Try

    End Sub
    Private Function ParamMark(ByVal mName As String) As String
        If myDatabasetype = 0 Then
            ParamMark = "?"
        Else
            ParamMark = "@" & mName
        End If
    End Function
    ''' <summary>
    ''' Loads the Permission row for the current user code and this form's Name, stores the three
    ''' flags and disables the Print or Design tool strip item when its flag is "N". It replaces the
    ''' shared myConn and myCmd with new objects of the provider chosen by myDatabasetype and leaves
    ''' the connection closed.
    ''' </summary>
    Private Sub CleckPermission()
        'Check Permission ****************************************************************************
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mstrSql As String = ""
        Dim mCurrentFormname As String
        mCurrentFormname = Me.Name
        Try

            With myConn
                ' The connection is closed first if open, because its ConnectionString is set next
                ' and the provider objects do not accept that change on an open connection.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Usercode is added before Formname, matching the marker order in this SQL, which is
            ' what keeps the query correct under OleDb's positional "?" markers.
            mstrSql = "Select * From Permission Where Usercode=" & ParamMark("Usercode") & " "
            mstrSql = mstrSql & "And Formname=" & ParamMark("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mstrSql
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mCurrentFormname)
                mySqldr = .ExecuteReader
            End With

            ' Read moves to the first row and HasRows is then tested, so only the first row's
            ' flags are used if several rows match. With no row the flags keep their "Y" defaults
            ' and both tool strip items stay as designed.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' ToUpper makes "n" count as "N"; any other value, including an empty or NULL
                ' column, leaves the matching action allowed.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Only the tool strip items are disabled here; PrintData checks the flags again,
                ' which also covers the F5 and F6 keys.
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                ' Canopen = "N" leads here only to closing the connection; the form's load
                ' continues.
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If

            myConn.Close()

        Catch ex As Exception
            ' Any failure, such as an unreachable database or a missing Permission column, is
            ' shown with the mErrorMsg prefix, and the flags keep whatever values they had
            ' reached.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        End Try
        'End Check Permission ************************************************************************
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the whole form: Enter and Down move to the next control, Up to the
    ''' previous one, F4 resets the filters, F5 previews the report, F6 opens it in the designer and
    ''' F9 closes the form. F5 and F6 go through PrintData, so the permission flags still apply.
    ''' </summary>
    Private Sub Frm_repjobtotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' In SendKeys syntax "+" stands for Shift, so "+{Tab}" moves focus backwards.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf (e.Control And e.KeyCode = Keys.L) Then
            If myVersion = "SS" Then Exit Sub
            ' The language form receives this form's Name through the shared myFormParameterStrA,
            ' the same variable the seek buttons below read back after their own dialogs.
            myFormParameterStrA = Me.Name
            Dim Frmlanguage As Frm_language
            Frmlanguage = New Frm_language
            With Frmlanguage
                .Location = New System.Drawing.Point(129, 101)
            End With
            Frmlanguage.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Marks the carriage-return character handled so Enter acts only through the Tab sent in
    ''' KeyDown and is not also delivered as a key press.
    ''' </summary>
    Private Sub Frm_repjobtotal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Puts the filter panel back to the report 1 state: only the date range visible, every combo
    ''' on its first item, all dates set to today, both code boxes empty and RadioButton1 checked
    ''' and focused. It sets the visibility itself rather than calling RadioButton1_Click.
    ''' </summary>
    Private Sub ClearText()

        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPersoncode.Visible = False
        LbBrandcode.Visible = False
        LbCurrstatus.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        LbPdcode.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ' Setting SelectedIndex to 0 throws if the combo has no items, which is why Load calls
        ' this only after SetLanguage; index 0 of ComboCurrstatus is also the "no status filter"
        ' choice that reports 2, 7 and 10 test for.
        ComboCurrstatus.SelectedIndex = 0
        ComboServicetype.Visible = False
        ComboServicetype.SelectedIndex = 0
        ComboJobtype.Visible = False
        ComboJobtype.SelectedIndex = 0
        ComboPaytype.Visible = False
        ComboPaytype.SelectedIndex = 0
        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
        ' Report 5 filters Finalday using TxtBeginday and TxtEndday, and no layout makes
        ' TxtFinalday visible, so it stays hidden after this reset.
        TxtFinalday.Visible = False
        TxtFinalday.DateTime = Date.Now
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        ' Setting Checked raises no Click event, so RadioButton1_Click does not run here; that is
        ' why the visibility above is set directly.
        RadioButton1.Checked = True
        RadioButton1.Focus()

    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")

    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click

        PrintData("D")

    End Sub
    ''' <summary>
    ''' Runs the report of the checked radio button: "P" previews it and any other argument opens
    ''' the Stimulsoft designer. Each block repeats the same steps: template path, a condition
    ''' caption built from the labels and filter controls, SQL, a provider-specific adapter, Fill,
    ''' an empty-result check, optional phone filling, then loading, compiling and showing the
    ''' template. The blocks are separate If statements, not ElseIf.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)

        Dim mReportPath As String
        Dim strSql As String
        Dim i As Integer
        Dim P As Integer
        Dim myDataSet As DataSet
        Dim mTable As DataTable
        Dim mRow As DataRow
        Dim mCondition As String
        Dim mArcode As String
        Dim mArtel As String

        ' The argument picks which permission applies: "P" needs Canprint, anything else needs
        ' Candesign. A denied request returns without any message.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' A fresh connection object replaces the shared myConn; myCmd is not touched here and is
        ' recreated by ShowArtel for each phone lookup.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        ' One report object is created per call and used by whichever block runs.
        Dim Report As New Stimulsoft.Report.StiReport

        Try

            ' The wait cursor is reset in the Finally block and before each not-found message box.
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------------------------------
            If RadioButton1.Checked = True Then 'รายงานสรุปข้อมูลใบรับงานประจำวัน
                ' Report 1: every Jobhead row whose Days falls in the date range, ordered by Days
                ' then Docno.
                mReportPath = myReportPath & "\Rep_jobtotalbyday.mrt"

                ' ShowCondition text for the template, built from the current label captions so it
                ' follows the language file, in the form "<begin label> : <begin date> <end label>
                ' : <end date> ".
                mCondition = LbBeginday.Text & " : " & TxtBeginday.Text & " " & LbEndday.Text & " : " & TxtEndday.Text & " "

                strSql = "Select * From Jobhead "
                ' The dates go into the SQL as text produced by SeekDate, not as parameters, so
                ' they add no "?" markers and do not affect OleDb parameter order.
                strSql = strSql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                strSql = strSql & "Order By Days,Docno"

                ' Adapter and command are created for the same provider as myConn, chosen by the
                ' same myDatabasetype switch.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select

                myDataSet = New DataSet()
                ' Fill runs on the already open myConn and leaves it open, which the phone lookups
                ' below depend on.
                myAdapter.Fill(myDataSet, "Jobhead")

                mTable = myDataSet.Tables("Jobhead")
                '********************
                If mChkprintdata = "P" Then
                    ' The empty check applies only to preview; in design mode an empty result
                    ' still reaches the designer, so the template can be edited without matching
                    ' data.
                    If mTable.Rows.Count = 0 Then
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mArtel = ""
                ' One ShowArtel query per row on the same open connection, so the number of extra
                ' queries equals the number of jobs found.
                For P = 0 To mTable.Rows.Count - 1
                    mRow = mTable.Rows(P)
                    ' Assigning this column to a String throws if Arcode is NULL, which ends the
                    ' whole report in the Catch below.
                    mArcode = mRow.Item("Arcode")
                    mArtel = ShowArtel(mArcode)
                    mRow = mTable.Rows(P)
                    mRow.BeginEdit()
                    ' This needs the filled table to already have an Artel column, because Fill
                    ' creates only the columns the SELECT returned; mRow is fetched again but is
                    ' the same row.
                    mRow.Item("Artel") = mArtel
                    mRow.EndEdit()
                Next

                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(mReportPath)
                ' Compile comes before the Item assignments because the three variables are set on
                ' the compiled report.
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = mCondition
                ' RegData registers the DataSet's tables under their names, so the name given to
                ' Fill ("Jobhead" here) is the name the template's data must use.
                Report.RegData(myDataSet)

                ' Show opens the preview; Design opens the designer on the loaded template.
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                ' The Finally block closes the connection again; closing an already closed
                ' connection has no effect.
                myConn.Close()
                '--------------------------------
            End If

            If RadioButton2.Checked = True Then 'รายงานสรุปข้อมูลใบรับงานตามสถานะงาน
                ' Report 2: jobs in the date range, optionally limited to one Currstatus.
                mReportPath = myReportPath & "\Rep_jobtotalbycurrstatus.mrt"

                mCondition = LbBeginday.Text & ": " & TxtBeginday.Text & " " & LbEndday.Text & ": " & TxtEndday.Text & " " & LbCurrstatus.Text & ": " & ComboCurrstatus.Text

                ' Index 0 of ComboCurrstatus means all statuses: no Currstatus condition and no
                ' parameter are added.
                If ComboCurrstatus.SelectedIndex = 0 Then
                    strSql = "Select * From Jobhead "
                    strSql = strSql & " Where Days Between" & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                    strSql = strSql & " Order By Days,Docno "
                Else
                    strSql = "Select * From Jobhead "
                    strSql = strSql & " Where Days Between" & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                    strSql = strSql & " And Currstatus=" & ParamMark("Currstatus") & " "
                    strSql = strSql & " Order By Days,Docno "
                End If


                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select
                If ComboCurrstatus.SelectedIndex <> 0 Then
                    ' The status code is the first two characters of the combo text, so an item
                    ' reading "DC ..." filters Currstatus = 'DC'; the parameter is added only in
                    ' the case whose SQL has the marker.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Currstatus", Mid(ComboCurrstatus.Text, 1, 2))
                End If

                myDataSet = New DataSet()
                myAdapter.Fill(myDataSet, "Jobhead")

                mTable = myDataSet.Tables("Jobhead")
                '********************
                If mChkprintdata = "P" Then
                    If mTable.Rows.Count = 0 Then
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mArtel = ""
                For i = 0 To mTable.Rows.Count - 1
                    mRow = mTable.Rows(i)
                    mArcode = mRow.Item("Arcode")
                    mArtel = ShowArtel(mArcode)
                    mRow = mTable.Rows(i)
                    mRow.BeginEdit()
                    mRow.Item("Artel") = mArtel
                    mRow.EndEdit()
                Next

                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(mReportPath)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = mCondition
                Report.RegData(myDataSet)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
                '---------------------------------------
            End If

            If RadioButton3.Checked = True Then 'รายงานสรุปข้อมูลใบรับงานตามชนิดบริการ
                ' Report 3: jobs of one Servicetype in the date range.
                mReportPath = myReportPath & "\Rep_jobtotalbyservicetype.mrt"

                mCondition = LbBeginday.Text & " : " & TxtBeginday.Text & " " & LbEndday.Text & " : " & TxtEndday.Text & " " & LbServicetype.Text & " : " & ComboServicetype.Text

                strSql = "Select * From Jobhead "
                strSql = strSql & " Where Servicetype =" & ParamMark("Servicetype") & " "
                strSql = strSql & "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & ""
                strSql = strSql & "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select
                ' The service type is the first character of the combo text. Unlike
                ' ComboCurrstatus, index 0 has no "all" meaning here: the parameter is always
                ' bound, so the first item filters like any other.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Servicetype", Mid(ComboServicetype.Text, 1, 1))

                myDataSet = New DataSet()
                myAdapter.Fill(myDataSet, "Jobhead")

                mTable = myDataSet.Tables("Jobhead")
                '********************
                If mChkprintdata = "P" Then
                    If mTable.Rows.Count = 0 Then
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mArtel = ""
                For P = 0 To mTable.Rows.Count - 1
                    mRow = mTable.Rows(P)
                    mArcode = mRow.Item("Arcode")
                    mArtel = ShowArtel(mArcode)
                    mRow = mTable.Rows(P)
                    mRow.BeginEdit()
                    mRow.Item("Artel") = mArtel
                    mRow.EndEdit()
                Next

                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(mReportPath)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = mCondition
                Report.RegData(myDataSet)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
                '--------------------------------------------
            End If

            If RadioButton4.Checked = True Then 'รายงานสรุปข้อมูลใบรับงานตามชนิดงาน
                ' Report 4: jobs of one Jobtype in the date range; this report does not fill
                ' Artel.
                mReportPath = myReportPath & "\Rep_jobtotalbyjobtype.mrt"

                mCondition = LbBeginday.Text & " : " & TxtBeginday.Text & " " & LbEndday.Text & " : " & TxtEndday.Text & " " & LbJobtype.Text & " : " & ComboJobtype.Text

                strSql = "Select *  From Jobhead "
                strSql = strSql & " Where Jobtype =" & ParamMark("Jobtype") & " "
                strSql = strSql & "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                strSql = strSql & "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select
                ' Jobtype takes the first character of the combo text and is bound for every item,
                ' index 0 included.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Jobtype", Mid(ComboJobtype.Text, 1, 1))

                myDataSet = New DataSet()
                myAdapter.Fill(myDataSet, "Jobhead")

                mTable = myDataSet.Tables("Jobhead")
                '********************
                If mChkprintdata = "P" Then
                    If mTable.Rows.Count = 0 Then
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(mReportPath)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = mCondition
                Report.RegData(myDataSet)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
                '------------------------------------------
            End If

            If RadioButton5.Checked = True Then 'รายงานสรุปข้อมูลใบรับงานตามวันที่ครบกำหนดเสร็จ
                ' Report 5: jobs whose Finalday, not Days, lies between the two dates, still
                ' sorted by Days and Docno.
                mReportPath = myReportPath & "\Rep_jobtotalbyfinalday.mrt"

                ' The caption shows only the dates, the only filter this layout offers.
                mCondition = LbBeginday.Text & " : " & TxtBeginday.Text & " " & LbEndday.Text & " : " & TxtEndday.Text

                strSql = "Select * From Jobhead "
                strSql = strSql & " Where Finalday Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & ""
                ' Jobs whose Currstatus is CJ, CL, HB or HG are left out; these codes are literals
                ' in the SQL and add no parameters. A NULL Currstatus fails each <> test, so such
                ' rows are left out too.
                strSql = strSql & " And (Currstatus <> 'CJ'  And Currstatus <> 'CL'  And Currstatus <> 'HB' And Currstatus <> 'HG') "
                strSql = strSql & "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select

                myDataSet = New DataSet()
                myAdapter.Fill(myDataSet, "Jobhead")

                mTable = myDataSet.Tables("Jobhead")
                '********************
                If mChkprintdata = "P" Then
                    If mTable.Rows.Count = 0 Then
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(mReportPath)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = mCondition
                Report.RegData(myDataSet)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
                '--------------------------------------------
            End If
            If RadioButton6.Checked = True Then 'รายงานสรุปข้อมูลใบรับงานตามชนิดภาษี
                ' Report 6: jobs of one Taxtype in the date range.
                mReportPath = myReportPath & "\Rep_jobtotalbytaxtype.mrt"

                mCondition = LbBeginday.Text & " : " & TxtBeginday.Text & " " & LbEndday.Text & " : " & TxtEndday.Text & " " & LbTaxtype.Text & " : " & ComboTaxtype.Text

                strSql = "Select *From Jobhead "
                strSql = strSql & " Where Taxtype =" & ParamMark("Taxtype") & " "
                strSql = strSql & "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & ""
                strSql = strSql & "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select
                ' Taxtype is the first character of ComboTaxtype's text, bound for every item
                ' including index 0.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Taxtype", Mid(ComboTaxtype.Text, 1, 1))

                myDataSet = New DataSet()
                myAdapter.Fill(myDataSet, "Jobhead")

                mTable = myDataSet.Tables("Jobhead")
                '********************
                If mChkprintdata = "P" Then
                    If mTable.Rows.Count = 0 Then
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(mReportPath)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = mCondition
                Report.RegData(myDataSet)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
                '-----------------------------------------------
            End If
            If RadioButton7.Checked = True Then 'รายงานสรุปข้อมูลใบรับงานตามรหัสช่าง
                ' Report 7: rows of View_Jobperson in the date range, optionally limited by status
                ' and by the person code in TxtCode2.
                mReportPath = myReportPath & "\Rep_jobtotalbyperson.mrt"

                ' The caption includes the status but not the person code, even when one is given.
                mCondition = LbBeginday.Text & ": " & TxtBeginday.Text & " " & LbEndday.Text & ": " & TxtEndday.Text & " " & LbCurrstatus.Text & ": " & ComboCurrstatus.Text

                strSql = "Select * From View_Jobperson "
                strSql = strSql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & ""
                ' Both conditions are optional and are appended in the order Currstatus then
                ' Personcode; the parameters below are added under the same tests in the same
                ' order, which keeps OleDb's positional markers aligned. For example, status index
                ' 0 with a person code gives one marker and one parameter.
                If ComboCurrstatus.SelectedIndex <> 0 Then
                    strSql = strSql & "And Currstatus =" & ParamMark("Currstatus") & " "
                End If
                If TxtCode2.Text <> "" Then
                    strSql = strSql & "And Personcode =" & ParamMark("Personcode") & " "
                End If
                strSql = strSql & " Order By Days,Docno "


                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select
                If ComboCurrstatus.SelectedIndex <> 0 Then
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Currstatus", Mid(ComboCurrstatus.Text, 1, 2))
                End If
                If TxtCode2.Text <> "" Then
                    ' An empty TxtCode2 means all persons; otherwise the code is bound as typed or
                    ' as returned by BtnSeek2.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Personcode", TxtCode2.Text)
                End If

                myDataSet = New DataSet()
                myAdapter.Fill(myDataSet, "View_Jobperson")

                mTable = myDataSet.Tables("View_Jobperson")
                '********************
                If mChkprintdata = "P" Then
                    If mTable.Rows.Count = 0 Then
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(mReportPath)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = mCondition
                Report.RegData(myDataSet)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
                '--------------------------------------------
            End If
            If RadioButton8.Checked = True Then 'รายงานสรุปข้อมูลใบรับงานตามรหัสสินค้า
                ' Report 8: rows of View_Job for the stock code in TxtCode1 within the date range,
                ' ordered by Docno only.
                mReportPath = myReportPath & "\Rep_jobtotalbystcode.mrt"

                mCondition = LbBeginday.Text & ": " & TxtBeginday.Text & " " & LbEndday.Text & ": " & TxtEndday.Text & " " & LbPdcode.Text & ": " & TxtCode1.Text

                strSql = "Select *From View_Job "
                strSql = strSql & " Where Stcode =" & ParamMark("Stcode") & " "
                strSql = strSql & "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & ""
                strSql = strSql & "Order By Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select
                ' Stcode is bound unconditionally, so an empty TxtCode1 matches only rows whose
                ' Stcode equals the empty string, not all codes.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", TxtCode1.Text)

                myDataSet = New DataSet()
                myAdapter.Fill(myDataSet, "View_Job")

                mTable = myDataSet.Tables("View_Job")
                '********************
                If mChkprintdata = "P" Then
                    If mTable.Rows.Count = 0 Then
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(mReportPath)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = mCondition
                Report.RegData(myDataSet)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
                '--------------------------------------------
            End If
            If RadioButton9.Checked = True Then 'รายงานสรุปข้อมูลใบรับงานตามค่าแรง และคอมมิชชั่น
                ' Report 9: labour and commission per person for jobs that reached status DC in
                ' the date range, taking the date from Jobstatus.Jobday rather than Jobhead.Days.
                mReportPath = myReportPath & "\Rep_jobtotalbycommition.mrt"

                mCondition = LbBeginday.Text & ": " & TxtBeginday.Text & " " & LbEndday.Text & ": " & TxtEndday.Text

                strSql = "Select Jobstatus.Jobday,Jobstatus.Docno,Jobhead.Arcode,Jobhead.Arname,"
                strSql = strSql & "Jobhead.Pdcode,Jobhead.Brandcode,Jobhead.Pdclass,Jobhead.Machineno,"
                strSql = strSql & "Jobperson.Personcode,Jobperson.Personname,Jobstatus.Jobstatus,"
                strSql = strSql & "Jobperson.Labor, Jobperson.Commition "
                strSql = strSql & "From Jobhead, Jobstatus, Jobperson "
                ' The join multiplies rows: a job with two Jobperson rows and one DC row in
                ' Jobstatus gives two rows, and with two DC rows four.
                strSql = strSql & "Where Jobhead.Docno=Jobstatus.Docno And Jobstatus.Docno=Jobperson.docno And Jobstatus.Jobstatus='DC' And "
                strSql = strSql & "Jobstatus.Jobday Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                strSql = strSql & "Order By Jobstatus.Jobday,Jobstatus.Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select

                myDataSet = New DataSet()
                ' The joined result is stored under the table name "View_Jobperson", and that is
                ' the name the template sees after RegData.
                myAdapter.Fill(myDataSet, "View_Jobperson")

                mTable = myDataSet.Tables("View_Jobperson")
                '********************
                If mChkprintdata = "P" Then
                    If mTable.Rows.Count = 0 Then
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(mReportPath)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = mCondition
                Report.RegData(myDataSet)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
            End If
            If RadioButton10.Checked = True Then 'รายงานสรุปข้อมูลใบรับงานตามสถานะงาน และ ยี่ห้อ
                ' Report 10: Jobhead rows in the date range, optionally limited by status and by
                ' the brand code in TxtCode2.
                mReportPath = myReportPath & "\Rep_jobtotalbybrandcode.mrt"

                mCondition = LbBeginday.Text & ": " & TxtBeginday.Text & " " & LbEndday.Text & ": " & TxtEndday.Text & " " & LbCurrstatus.Text & ": " & ComboCurrstatus.Text & " " & LbBrandcode.Text & ": " & TxtCode2.Text

                strSql = "Select * From Jobhead "
                strSql = strSql & " Where Days Between" & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                ' As in report 7, each optional condition and its parameter are added under the
                ' same test and in the same order, Currstatus then Brandcode.
                If ComboCurrstatus.SelectedIndex <> 0 Then
                    strSql = strSql & " And Currstatus=" & ParamMark("Currstatus") & " "
                End If
                If TxtCode2.Text <> "" Then
                    strSql = strSql & "And Brandcode=" & ParamMark("Brandcode") & " "
                End If
                strSql = strSql & " Order By Days,Docno "


                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select
                If ComboCurrstatus.SelectedIndex <> 0 Then
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Currstatus", Mid(ComboCurrstatus.Text, 1, 2))
                End If
                If TxtCode2.Text <> "" Then
                    ' TxtCode2 holds a brand code in this layout; RadioButton10_Click empties it
                    ' so a person code picked for report 7 is not reused here.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Brandcode", TxtCode2.Text)
                End If

                myDataSet = New DataSet()
                myAdapter.Fill(myDataSet, "Jobhead")

                mTable = myDataSet.Tables("Jobhead")
                '********************
                If mChkprintdata = "P" Then
                    If mTable.Rows.Count = 0 Then
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mArtel = ""
                For P = 0 To mTable.Rows.Count - 1
                    mRow = mTable.Rows(P)
                    mArcode = mRow.Item("Arcode")
                    mArtel = ShowArtel(mArcode)
                    mRow = mTable.Rows(P)
                    mRow.BeginEdit()
                    mRow.Item("Artel") = mArtel
                    mRow.EndEdit()
                Next

                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(mReportPath)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = mCondition
                Report.RegData(myDataSet)

                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
                '--------------------------------------------
            End If

        Catch ex As Exception
            ' Errors from connecting, querying, the phone lookups or loading the template are
            ' shown with the mErrorMsg prefix, and the Finally below still runs.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs on every exit from the Try, including the early Exit Sub of the not-found
            ' checks, so the cursor and the connection are reset on each path.
            Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Returns up to four phone numbers of one customer as a comma-separated string. It queries the
    ''' shared myConn without opening it, so the caller must have that connection open, and it
    ''' replaces the shared myCmd and mySqldr. Example: rows ("111", extension "2") and ("333", no
    ''' extension) build ",111-2,333", which becomes "111-2,333" once the leading comma is dropped;
    ''' no rows give an empty string.
    ''' </summary>
    Public Function ShowArtel(ByVal ChkArcode As String) As String
        Dim mPos As Integer
        Dim mPhone As String
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select
        mPhone = ""
        ShowArtel = ""
        ' The customer code is passed as a parameter, with ParamMark giving "?" or "@Arcode" to
        ' suit the provider.
        Dim mstrSql As String = "Select * From Arphone Where Arcode=" & ParamMark("Arcode")
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mstrSql
            .Connection = myConn
            .Parameters.AddWithValue("@Arcode", ChkArcode)
            mySqldr = .ExecuteReader
        End With
        mPos = 0
        Do While mySqldr.Read
            mPos = mPos + 1
            ' Only rows 1 to 4 are kept because mPos must stay below 5; later rows are still read
            ' but ignored. Which four depends on the order the database returns, as the query has
            ' no Order By.
            If mPos < 5 Then
                mPhone = mPhone & "," & mySqldr.Item("Arphoneno").ToString
                ' A NULL or empty extension gives an empty ToString and adds nothing; otherwise it
                ' is joined to the number with "-".
                If mySqldr.Item("Arphoneext").ToString.Length <> 0 Then
                    mPhone = mPhone & "-" & mySqldr.Item("Arphoneext")
                End If
            End If
        Loop
        ' The reader has to be closed here because the lookup for the next row opens another
        ' reader on the same connection.
        mySqldr.Close()
        If mPhone.Length > 0 Then
            ' Mid from position 2 drops the leading comma; asking for mPhone.Length characters,
            ' one more than remain, simply returns the rest of the string.
            ShowArtel = Mid(mPhone, 2, mPhone.Length)
        End If

    End Function

    ''' <summary>
    ''' Opens the stock code search only while report 8 is selected, the only layout that shows
    ''' TxtCode1 and BtnSeek1.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click

        If RadioButton8.Checked = True Then
            Dim FrmSeek As New Frm_seekstcode
            With FrmSeek
                .Location = New System.Drawing.Point(129, 101)
            End With
            FrmSeek.ShowDialog(Me)
            ' The chosen code comes back through the shared myFormParameterStrA, which this method
            ' does not clear before the dialog; a blank value leaves TxtCode1 unchanged.
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If

        End If

    End Sub

    ''' <summary>
    ''' One seek button serves two reports: a person search for report 7 and a brand search for
    ''' report 10, both writing TxtCode2, which PrintData then binds as Personcode or Brandcode.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click

        If RadioButton7.Checked = True Then
            Dim FrmSeek As New Frm_seekpersoncode
            With FrmSeek
                .Location = New System.Drawing.Point(129, 101)
            End With
            FrmSeek.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode2.Text = myFormParameterStrA
            End If
        End If
        If RadioButton10.Checked = True Then
            Dim FrmSeek As New Frm_seekbrandcode
            With FrmSeek
                .Location = New System.Drawing.Point(129, 101)
            End With
            FrmSeek.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode2.Text = myFormParameterStrA
            End If
        End If

    End Sub

    ''' <summary>
    ''' Report 1 layout: only the two dates. Like RadioButton9_Click, and unlike the other handlers,
    ''' it leaves TxtCode1 and TxtCode2 as they are; report 1 does not read them.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click

        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPersoncode.Visible = False
        LbBrandcode.Visible = False
        LbCurrstatus.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        LbPdcode.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ' ComboPaytype and LbPaytype are hidden by every layout and by ClearText.
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
    End Sub

    ''' <summary>
    ''' Report 2 layout: dates plus the status combo. Combo selections carry over between layouts;
    ''' only ClearText resets them.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click

        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPersoncode.Visible = False
        LbBrandcode.Visible = False
        LbCurrstatus.Visible = True
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        LbPdcode.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = True
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        ' Emptying both code boxes keeps a code picked for report 7, 8 or 10 from being used by
        ' another layout that reads the same box.
        TxtCode1.Text = ""
        TxtCode2.Text = ""

    End Sub

    ''' <summary>
    ''' Report 3 layout: dates plus the service type combo.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click

        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPersoncode.Visible = False
        LbBrandcode.Visible = False
        LbCurrstatus.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = True
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        LbPdcode.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = True
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
        TxtCode2.Text = ""


    End Sub

    ''' <summary>
    ''' Report 4 layout: dates plus the job type combo.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPersoncode.Visible = False
        LbBrandcode.Visible = False
        LbCurrstatus.Visible = False
        LbJobtype.Visible = True
        LbServicetype.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        LbPdcode.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = True
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Report 5 layout: only the dates, which PrintData applies to Finalday for this report.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPersoncode.Visible = False
        LbBrandcode.Visible = False
        LbCurrstatus.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        LbPdcode.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Report 6 layout: dates plus the tax type combo.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPersoncode.Visible = False
        LbBrandcode.Visible = False
        LbCurrstatus.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = True
        LbPdcode.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboTaxtype.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Report 7 layout: dates, status combo, and the person code box TxtCode2 with BtnSeek2; it is
    ''' the only handler that also sets TxtFinalday's visibility.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPersoncode.Visible = True
        LbBrandcode.Visible = False
        LbCurrstatus.Visible = True
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        LbPdcode.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = True
        BtnSeek1.Visible = False
        BtnSeek2.Visible = True
        ComboCurrstatus.Visible = True
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboTaxtype.Visible = False
        TxtFinalday.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Report 8 layout: dates plus the stock code box TxtCode1 and BtnSeek1.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPersoncode.Visible = False
        LbBrandcode.Visible = False
        LbCurrstatus.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        LbPdcode.Visible = True
        TxtCode1.Visible = True
        TxtCode2.Visible = False
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
        TxtCode2.Text = ""

    End Sub

    ''' <summary>
    ''' Report 9 layout: only the dates, which PrintData applies to Jobstatus.Jobday; the code boxes
    ''' are left as they are, and report 9 does not read them.
    ''' </summary>
    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPersoncode.Visible = False
        LbBrandcode.Visible = False
        LbCurrstatus.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        LbPdcode.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True


    End Sub

    ''' <summary>
    ''' Report 10 layout: dates, status combo, and TxtCode2 with BtnSeek2, labelled by LbBrandcode
    ''' instead of LbPersoncode.
    ''' </summary>
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPersoncode.Visible = False
        LbBrandcode.Visible = True
        LbCurrstatus.Visible = True
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        LbPdcode.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = True
        BtnSeek1.Visible = False
        BtnSeek2.Visible = True
        ComboCurrstatus.Visible = True
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub
End Class
