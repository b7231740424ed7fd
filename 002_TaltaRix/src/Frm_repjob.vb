' Produces job reports. The user picks one of nine criteria with radio buttons, sets a date range
' and at most one criterion value, and PrintData queries Jobhead and passes the rows to a
' Stimulsoft .mrt template to preview or design. On load the form applies the language file, reads
' this user's Permission row and resets the inputs, in that order. Connection, command, reader and
' adapter live in the shared variables myConn, myCmd, mySqldr and myAdapter, built for
' myDatabasetype 0 (OleDb), 1 (SqlClient) or 2 (MySQL) and reopened for each operation. Lookup
' dialogs and the language form exchange values through myFormParameterStrA, and each radio
' button's Click handler decides which inputs are visible.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Views.Grid
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports MySql.Data.MySqlClient


Public Class Frm_repjob
    ''' <summary>
    ''' Permission flags default to "Y", so a user with no Permission row for this form keeps print
    ''' and design enabled. CleckPermission overwrites them from the first matching row,
    ''' upper-cased, and PrintData checks them again before doing anything.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the form title as it stands after SetLanguage, because Frm_repjob_Load copies Me.Text
    ''' only after the language file has been applied.
    ''' </summary>
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
#Region "LoadForm"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' These message texts have defaults and are replaced by SetLanguage when the language file has
    ''' MSG lines with the keys ERR, WAN1, WAN2, NFD or DUP. mErrorMsg is put in front of exception
    ''' messages in both catch blocks.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
#End Region
    ''' <summary>
    ''' The order matters here. SetLanguage runs before the title is copied, so mFormtext gets the
    ''' translated text. Permission is read before ClearText. ClearText sets SelectedIndex 0 on each
    ''' combo, so the combos must already hold items.
    ''' </summary>
    Private Sub Frm_repjob_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()


    End Sub
#Region "SetLanguage"
    ''' <summary>
    ''' Applies one line of the per-form language file at a time. Each line goes to the ShowLang
    ''' helper for its control type code, and MSG lines replace this form's message strings.
    ''' </summary>
    Private Sub SetLanguage()
        ' The file sits in the Language folder under the startup path and is named after the form,
        ' e.g. <startup>\Language\Frm_repjob.ns.
        Dim mFilename As String = Application.StartupPath + "\Language\" + Me.Name + ".ns"
        ' A missing file exits before the combos are cleared, so their designer items stay and
        ' ClearText can still select index 0.
        If File.Exists(mFilename) = False Then
            Exit Sub
        End If
        ' Once a language file exists, the items for these five combos must come back through
        ' ShowLangCombo. An empty combo makes ClearText's SelectedIndex = 0 throw
        ' ArgumentOutOfRangeException.
        ComboPaytype.Items.Clear()
        ComboCurrstatus.Items.Clear()
        ComboJobtype.Items.Clear()
        ComboServicetype.Items.Clear()
        ComboWarrantytype.Items.Clear()

        Using mySourceReader As System.IO.StreamReader = File.OpenText(mFilename)
            Dim mReadline As String = mySourceReader.ReadLine
            Do While Not mReadline Is Nothing
                ' Lines are comma-separated, with the control type code in field 0. The whole
                ' split array goes to the helpers. An MSG line must have a field 1 holding its
                ' message key, or mSplit(1) fails.
                Dim mSplit() As String = Split(mReadline, ",")
                Dim mControlType As String = Trim(mSplit(0))
                ' The LAB, BTN, CHB, TOT, GRB and TAB types all go through ShowLangText, which is
                ' also handed the form's ToolTip.
                If mControlType = "LAB" Or mControlType = "BTN" Or mControlType = "CHB" _
                    Or mControlType = "TOT" Or mControlType = "GRB" Or mControlType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mSplit)
                End If
                If mControlType = "RBT" Then
                    ShowLangRadio(Me, TabControl, mSplit)
                End If
                If mControlType = "CMB" Then
                    ShowLangCombo(Me, TabControl, mSplit)
                End If
                If mControlType = "FRM" Then
                    ShowLangForm(Me, mSplit)
                End If
                If mControlType = "TST" Or mControlType = "TSP" Then
                    ShowLangToolStrip(Me, mSplit)
                End If
                ' Only the five known keys replace a message. Any other MSG key is read and
                ' ignored.
                If mControlType = "MSG" Then
                    If mSplit(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(mSplit(1), mSplit)
                    If mSplit(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(mSplit(1), mSplit)
                    If mSplit(1) = "DUP" Then mDupMsg = ShowLangMSG(mSplit(1), mSplit)
                    If mSplit(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mSplit(1), mSplit)
                    If mSplit(1) = "ERR" Then mErrorMsg = ShowLangMSG(mSplit(1), mSplit)
                End If
                ' Reading stops at end of file or at the first blank or whitespace-only line. VB's
                ' Trim returns an empty string for Nothing, so both cases end the loop, and any
                ' lines after a blank one are never applied.
                mReadline = mySourceReader.ReadLine
                If Trim(mReadline).Length = 0 Then
                    Exit Do
                End If
            Loop
            mySourceReader.Close()
        End Using
    End Sub
#End Region
    ''' <summary>
    ''' The call is late-bound on Object, so the same helper serves OleDb, SqlClient and MySQL
    ''' commands, each of which has Parameters.AddWithValue. Nothing is sent as an empty string, not
    ''' as a null value. OleDb binds parameters by position, so calls must follow the order of the
    ''' placeholders in the SQL.
    ''' </summary>
    Private Sub AddParameter(ByVal mCommand As Object, ByVal mName As String, ByVal mValue As Object)
        If mValue Is Nothing Then mValue = ""
        mCommand.Parameters.AddWithValue(mName, mValue)
    End Sub
    ''' <summary>
    ''' Builds the shared connection and command for the configured provider. It then reads the
    ''' Permission row for myUserCode and this form's name and disables the print and design buttons
    ''' whose flag is "N". A myDatabasetype outside 0 to 2 leaves whatever objects myConn and myCmd
    ''' already hold. A failure before the row is read keeps the "Y" defaults and shows mErrorMsg
    ''' plus the exception text.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0 'MsAccess
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'MsSqlserver
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 'MySqlserver
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim sql As String = ""
        Dim mFormname = Me.Name
        Try
            With myConn
                ' An open connection is closed first because ADO.NET lets ConnectionString change
                ' only while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Permission Where Usercode=@Usercode "
            sql &= "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                ' Usercode is added before Formname to match the placeholder order in the SQL,
                ' which OleDb relies on.
                AddParameter(myCmd, "@Usercode", myUserCode)
                AddParameter(myCmd, "@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            ' Only the first row is used. HasRows is true whenever the query returned anything, so
            ' further rows for the same user and form are ignored.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so "n" and "N" both deny. A DBNull column becomes an
                ' empty string, which counts as allowed because only "N" is tested.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message _
            , "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#Region "KeyDown"
    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back, by sending Tab or Shift+Tab ("+" is
    ''' the SendKeys Shift prefix). F4 clears, F5 previews, F6 designs and F9 closes, the same
    ''' actions as the tool strip buttons.
    ''' </summary>
    Private Sub Frm_repjob_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Close()
        ' In VB the = comparison binds tighter than And, so this tests Ctrl held together with L.
        ' The form name goes to the language editor through myFormParameterStrA before it opens
        ' modally. When myVersion is "SS" the editor is not opened.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim _Frm As New Frm_language
                _Frm.Location = New Point(129, 101)
                _Frm.ShowDialog()
            End If
        End If
    End Sub
#End Region
#Region "KeyPress"
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' KeyDown already turns Enter into Tab. Marking the carriage-return character handled keeps it
    ''' from reaching the focused control as input.
    ''' </summary>
    Private Sub Frm_repjob_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

#End Region
#Region "Other"
    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Restores the default state: the by-day criterion, only the begin and end pickers visible and
    ''' set to today, every combo on its first item, and both code boxes empty. Setting
    ''' RadioButton1.Checked from code does not raise its Click event, so the layout from
    ''' RadioButton1_Click is repeated here instead of triggered.
    ''' </summary>
    Private Sub ClearText()
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbCurrstatus.Visible = False
        LbMachineNo.Visible = False
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbWarrantytype.Visible = False
        LbPaytype.Visible = False

        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False

        ComboCurrstatus.Visible = False
        ' SelectedIndex 0 needs at least one item in the combo. Otherwise an
        ' ArgumentOutOfRangeException is thrown, which during load stops the form from opening.
        ComboCurrstatus.SelectedIndex = 0

        ComboServicetype.Visible = False
        ComboServicetype.SelectedIndex = 0

        ComboJobtype.Visible = False
        ComboJobtype.SelectedIndex = 0

        ComboPaytype.Visible = False
        ComboPaytype.SelectedIndex = 0

        ' TxtFinalday is reset but stays hidden for every criterion, because the final-day report
        ' reuses the begin and end pickers.
        TxtFinalday.Visible = False
        TxtFinalday.DateTime = Date.Now()

        ComboWarrantytype.Visible = False
        ComboWarrantytype.SelectedIndex = 0

        TxtMachineno.Visible = False

        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now()
        TxtEndday.DateTime = Date.Now()

        TxtCode1.Text = ""
        TxtCode2.Text = ""

        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' The print button, the design button and F5/F6 all go through PrintData, with "P" for preview
    ''' and "D" for design.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' mChkprintdata "P" previews the report, and any other value opens the designer. Each mode
    ''' quietly does nothing when its permission flag is "N". For each checked radio button, the
    ''' matching branch queries Jobhead by date range plus that branch's filter, fills a DataSet
    ''' table named Jobhead and binds it to its .mrt template under myReportPath. In preview mode an
    ''' empty result shows mNotFoundMsg and returns. Design mode goes on with an empty table, so a
    ''' template can be edited without data.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
        'Connect Database
        Select Case myDatabasetype
            ' Only the connection is recreated here. The adapter and its command are built inside
            ' each branch, and a type outside 0 to 2 keeps the previous myConn object.
            Case 0 'MsAccess
                myConn = New OleDb.OleDbConnection
            Case 1 'MsSqlserver
                myConn = New SqlClient.SqlConnection
            Case 2 'MySqlserver
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        ' One StiReport instance serves whichever branch runs, and each branch loads its own
        ' template file into it.
        Dim _report As New StiReport

        Dim str As String = ""
        Dim dset As DataSet
        Dim dttable As DataTable
        Dim dtrow As DataRow
        Dim mReportPath As String, mShowCondition As String
        Try
            ' The wait cursor lasts only while this method keeps the UI thread busy, and the
            ' Finally block sets it back.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' By-day report: every job whose Days lies in the picked range, with both ends
            ' included as BETWEEN does, ordered by Days and then Docno.
            If RadioButton1.Checked = True Then
                mReportPath = myReportPath + "\Rep_jobbyday.mrt"
                ' ShowCondition is the filter text printed on the report. It is built from the
                ' labels' current, possibly translated, captions and the pickers' display text,
                ' e.g. "<begin caption> : <begin text> <end caption> : <end text> ".
                mShowCondition = LbBeginday.Text + " : " + TxtBeginday.Text + " " + LbEndday.Text + " : " + TxtEndday.Text + " "


                str = "Select * From Jobhead "
                ' The dates are written into the SQL text by SeekDate rather than passed as
                ' parameters, so the literal SeekDate returns must be one the active database type
                ' accepts.
                str &= " Where Days Between " & SeekDate(TxtBeginday.DateTime)
                str &= "And " & SeekDate(TxtEndday.DateTime) & " "
                str &= "Order By Days,Docno"

                ' The adapter and command type must match the connection chosen earlier, and the
                ' three cases follow the same numbering.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(str, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(str, myConn)
                    Case 2

                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(str, myConn)
                End Select
                dset = New DataSet
                ' myConn is already open, so Fill leaves it open afterwards, which the ShowArtel
                ' lookups below depend on.
                myAdapter.Fill(dset, "Jobhead")
                dttable = dset.Tables("Jobhead")
                If mChkprintdata = "P" Then
                    If dttable.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                'Chang Artel
                Dim mArcode As String
                Dim mArtel As String = ""
                ' Replaces the Artel value of each fetched row with the phone list ShowArtel
                ' builds from Arphone, over the still-open myConn. The result must therefore have
                ' both Arcode and Artel columns. The change lives only in the DataSet and is never
                ' written back. n rows cost n extra queries.
                For i As Integer = 0 To dttable.Rows.Count - 1 Step 1
                    dtrow = dttable.Rows(i)
                    mArcode = dtrow.Item("Arcode")
                    mArtel = ShowArtel(mArcode)
                    dtrow = dttable.Rows(i)
                    ' EndEdit commits the proposed Artel value to the row, so the report reads the
                    ' new text.
                    dtrow.BeginEdit()
                    dtrow.Item("Artel") = mArtel
                    dtrow.EndEdit()
                Next
                ' The variables Companyname, Printname and ShowCondition are assigned on the
                ' compiled report, so these assignments have to come after Compile. RegData then
                ' registers dset as the report's data.
                _report.ScriptLanguage = StiReportLanguageType.VB

                _report.Load(mReportPath)
                _report.Compile()
                _report("Companyname") = myCompanyName
                _report("Printname") = myUserName
                _report("ShowCondition") = mShowCondition
                _report.RegData(dset)
                ' Show opens the Stimulsoft preview window. Design opens the report designer with
                ' the same data and variables.
                If mChkprintdata = "P" Then
                    _report.Show()
                Else
                    _report.Design()
                End If
                myConn.Close()

            End If

            ' By-status report: Currstatus is compared with the first two characters of the combo
            ' text, so each item must start with the two-letter code. For example, an item "AB
            ' rest" filters on "AB".
            If RadioButton2.Checked = True Then
                mReportPath = myReportPath + "\Rep_jobbycurrstatus.mrt"
                mShowCondition = LbBeginday.Text & " : " & TxtBeginday.Text & " " & LbEndday.Text & " : " & TxtEndday.Text _
                                 & " " & LbCurrstatus.Text & " : " & ComboCurrstatus.Text
                str = "Select *From Jobhead "
                str &= " Where Currstatus = @Currstatus "
                str &= "And Days Between " & SeekDate(TxtBeginday.DateTime)
                str &= "And " & SeekDate(TxtEndday.DateTime) & " "
                str &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(str, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(str, myConn)
                    Case 2

                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(str, myConn)
                End Select
                ' Added once the command exists and before Fill. It is the only parameter, so the
                ' OleDb position rule holds.
                AddParameter(myAdapter.SelectCommand, "@Currstatus", Mid(ComboCurrstatus.Text, 1, 2))
                dset = New DataSet
                myAdapter.Fill(dset, "Jobhead")
                dttable = dset.Tables("Jobhead")
                If mChkprintdata = "P" Then
                    If dttable.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                'Chang Artel
                Dim mArcode As String
                Dim mArtel As String = ""
                For i As Integer = 0 To dttable.Rows.Count - 1 Step 1
                    dtrow = dttable.Rows(i)
                    mArcode = dtrow.Item("Arcode")
                    mArtel = ShowArtel(mArcode)
                    dtrow = dttable.Rows(i)
                    dtrow.BeginEdit()
                    dtrow.Item("Artel") = mArtel
                    dtrow.EndEdit()
                Next
                _report.ScriptLanguage = StiReportLanguageType.VB
                _report.Load(mReportPath)
                _report.Compile()
                _report("Companyname") = myCompanyName
                _report("Printname") = myUserName
                _report("ShowCondition") = mShowCondition
                _report.RegData(dset)
                If mChkprintdata = "P" Then
                    _report.Show()
                Else
                    _report.Design()
                End If
                myConn.Close()

            End If

            ' By service type: only the first character of ComboServicetype's text is used as the
            ' Servicetype value, e.g. "X rest" gives "X". The condition text uses LbPaytype, the
            ' caption RadioButton3_Click shows beside this combo.
            If RadioButton3.Checked = True Then
                mReportPath = myReportPath + "\Rep_jobbyservicetype.mrt"
                mShowCondition = LbBeginday.Text + " : " + TxtBeginday.Text + " " + LbEndday.Text + " : " + TxtEndday.Text _
                         + " " + LbPaytype.Text + " : " + ComboServicetype.Text
                str = "Select * From Jobhead "
                str &= " Where Servicetype = @Servicetype "
                str &= "And Days Between " & SeekDate(TxtBeginday.DateTime)
                str &= "And " & SeekDate(TxtEndday.DateTime) & ""
                str &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(str, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(str, myConn)
                    Case 2

                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(str, myConn)
                End Select
                AddParameter(myAdapter.SelectCommand, "@Servicetype", Mid(ComboServicetype.Text, 1, 1))
                dset = New DataSet
                myAdapter.Fill(dset, "Jobhead")
                dttable = dset.Tables("Jobhead")
                If mChkprintdata = "P" Then
                    If dttable.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                'Chang Artel
                Dim mArcode As String
                Dim mArtel As String = ""
                For i As Integer = 0 To dttable.Rows.Count - 1 Step 1
                    dtrow = dttable.Rows(i)
                    mArcode = dtrow.Item("Arcode")
                    mArtel = ShowArtel(mArcode)
                    dtrow = dttable.Rows(i)
                    dtrow.BeginEdit()
                    dtrow.Item("Artel") = mArtel
                    dtrow.EndEdit()
                Next
                _report.ScriptLanguage = StiReportLanguageType.VB
                _report.Load(mReportPath)
                _report.Compile()
                _report("Companyname") = myCompanyName
                _report("Printname") = myUserName
                _report("ShowCondition") = mShowCondition
                _report.RegData(dset)
                If mChkprintdata = "P" Then
                    _report.Show()
                Else
                    _report.Design()
                End If
                myConn.Close()
            End If

            ' By customer: Arcode must equal the text in TxtCode1 exactly, whether typed or
            ' returned by the BtnSeek1 lookup. An empty box is sent as "" and matches only rows
            ' whose Arcode is empty. This branch has no ShowArtel pass, so Artel reaches the
            ' report as stored in Jobhead.
            If RadioButton4.Checked = True Then
                mReportPath = myReportPath + "\Rep_jobbyarcode.mrt"
                mShowCondition = LbBeginday.Text + " : " + TxtBeginday.Text + " " + LbEndday.Text + " : " + TxtEndday.Text _
                                 + " " + LbBegincode.Text + " : " + TxtCode1.Text

                str = "Select *  From Jobhead "
                str &= " Where Arcode = @Arcode "
                str &= "And Days Between " & SeekDate(TxtBeginday.DateTime)
                str &= "And " & SeekDate(TxtEndday.DateTime) & " "
                str &= "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(str, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(str, myConn)
                    Case 2

                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(str, myConn)
                End Select
                AddParameter(myAdapter.SelectCommand, "@Arcode", TxtCode1.Text)
                dset = New DataSet
                myAdapter.Fill(dset, "Jobhead")
                dttable = dset.Tables("Jobhead")
                If mChkprintdata = "P" Then
                    If dttable.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                _report.ScriptLanguage = StiReportLanguageType.VB
                _report.Load(mReportPath)
                _report.Compile()
                _report("Companyname") = myCompanyName
                _report("Printname") = myUserName
                _report("ShowCondition") = mShowCondition
                _report.RegData(dset)
                If mChkprintdata = "P" Then
                    _report.Show()
                Else
                    _report.Design()
                End If
                myConn.Close()
            End If

            ' By job type: the first character of ComboJobtype's text is the Jobtype value. This
            ' branch also leaves Artel as stored.
            If RadioButton5.Checked = True Then
                mReportPath = myReportPath + "\Rep_jobbyjobtype.mrt"
                mShowCondition = LbBeginday.Text + " : " + TxtBeginday.Text + " " + LbEndday.Text + " : " + TxtEndday.Text _
                        + " " + LbJobtype.Text + " : " + ComboJobtype.Text
                str = "Select * From Jobhead "
                str &= " Where Jobtype = @Jobtype "
                str &= "And Days Between " & SeekDate(TxtBeginday.DateTime)
                str &= "And " & SeekDate(TxtEndday.DateTime) & " "
                str &= "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(str, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(str, myConn)
                    Case 2

                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(str, myConn)
                End Select
                AddParameter(myAdapter.SelectCommand, "@Jobtype", Mid(ComboJobtype.Text, 1, 1))
                dset = New DataSet
                myAdapter.Fill(dset, "Jobhead")
                dttable = dset.Tables("Jobhead")
                If mChkprintdata = "P" Then
                    If dttable.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                _report.ScriptLanguage = StiReportLanguageType.VB
                _report.Load(mReportPath)
                _report.Compile()
                _report("Companyname") = myCompanyName
                _report("Printname") = myUserName
                _report("ShowCondition") = mShowCondition
                _report.RegData(dset)
                If mChkprintdata = "P" Then
                    _report.Show()
                Else
                    _report.Design()
                End If
                myConn.Close()
            End If

            ' By pay type: the first character of ComboPaytype's text is the Paytype value. The
            ' condition text uses LbServicetype, the caption RadioButton6_Click shows beside this
            ' combo.
            If RadioButton6.Checked = True Then
                mReportPath = myReportPath + "\Rep_jobbypaytype.mrt"
                mShowCondition = LbBeginday.Text + " : " + TxtBeginday.Text + " " + LbEndday.Text + " : " + TxtEndday.Text _
                        + " " + LbServicetype.Text + " : " + ComboPaytype.Text
                str = "Select *From Jobhead "
                str &= " Where Paytype = @Paytype "
                str &= "And Days Between " & SeekDate(TxtBeginday.DateTime)
                str &= "And " & SeekDate(TxtEndday.DateTime) & ""
                str &= "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(str, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(str, myConn)
                    Case 2

                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(str, myConn)
                End Select
                AddParameter(myAdapter.SelectCommand, "@Paytype", Mid(ComboPaytype.Text, 1, 1))
                dset = New DataSet
                myAdapter.Fill(dset, "Jobhead")
                dttable = dset.Tables("Jobhead")
                If mChkprintdata = "P" Then
                    If dttable.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                'Chang Artel
                Dim mArcode As String
                Dim mArtel As String = ""
                For i As Integer = 0 To dttable.Rows.Count - 1 Step 1
                    dtrow = dttable.Rows(i)
                    mArcode = dtrow.Item("Arcode")
                    mArtel = ShowArtel(mArcode)
                    dtrow = dttable.Rows(i)
                    dtrow.BeginEdit()
                    dtrow.Item("Artel") = mArtel
                    dtrow.EndEdit()
                Next
                _report.ScriptLanguage = StiReportLanguageType.VB
                _report.Load(mReportPath)
                _report.Compile()
                _report("Companyname") = myCompanyName
                _report("Printname") = myUserName
                _report("ShowCondition") = mShowCondition
                _report.RegData(dset)
                If mChkprintdata = "P" Then
                    _report.Show()
                Else
                    _report.Design()
                End If
                myConn.Close()
            End If


            ' By final day: the begin and end pickers bound Finalday instead of Days, and the rows
            ' are still ordered by Days and then Docno. The condition text shows the same begin
            ' and end captions as the by-day report.
            If RadioButton7.Checked = True Then
                mReportPath = myReportPath + "\Rep_jobbyfinalday.mrt"
                mShowCondition = LbBeginday.Text + " : " + TxtBeginday.Text + " " + LbEndday.Text + " : " + TxtEndday.Text
                str = "Select *From Jobhead "
                str &= " Where Finalday Between " & SeekDate(TxtBeginday.DateTime)
                str &= "And " & SeekDate(TxtEndday.DateTime) & ""
                ' Rows whose Currstatus is any of these four codes are left out. The codes are
                ' literals in the SQL, so changing the excluded set means editing this line.
                str &= " And (Currstatus <> 'CJ'  And Currstatus <> 'CL'  And Currstatus <> 'HB' And Currstatus <> 'HG') "
                str &= "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(str, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(str, myConn)
                    Case 2

                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(str, myConn)
                End Select
                dset = New DataSet
                myAdapter.Fill(dset, "Jobhead")
                dttable = dset.Tables("Jobhead")
                If mChkprintdata = "P" Then
                    If dttable.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                'Chang Artel
                Dim mArcode As String
                Dim mArtel As String = ""
                For i As Integer = 0 To dttable.Rows.Count - 1 Step 1
                    dtrow = dttable.Rows(i)
                    mArcode = dtrow.Item("Arcode")
                    mArtel = ShowArtel(mArcode)
                    dtrow = dttable.Rows(i)
                    dtrow.BeginEdit()
                    dtrow.Item("Artel") = mArtel
                    dtrow.EndEdit()
                Next
                _report.ScriptLanguage = StiReportLanguageType.VB
                _report.Load(mReportPath)
                _report.Compile()
                _report("Companyname") = myCompanyName
                _report("Printname") = myUserName
                _report("ShowCondition") = mShowCondition
                _report.RegData(dset)
                If mChkprintdata = "P" Then
                    _report.Show()
                Else
                    _report.Design()
                End If
                myConn.Close()
            End If

            ' By warranty type: the first character of ComboWarrantytype's text, ordered by Docno
            ' only. The condition text names only the warranty type, while the Days range still
            ' limits the rows.
            If RadioButton8.Checked = True Then
                mReportPath = myReportPath + "\Rep_jobbywarranty.mrt"
                mShowCondition = LbWarrantytype.Text + " : " + ComboWarrantytype.Text
                str = "Select *From Jobhead "
                str &= " Where Warrantytype = @Warrantytype "
                str &= "And Days Between " & SeekDate(TxtBeginday.DateTime)
                str &= "And " & SeekDate(TxtEndday.DateTime) & " "
                str &= "Order By Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(str, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(str, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(str, myConn)
                End Select
                AddParameter(myAdapter.SelectCommand, "@Warrantytype", Mid(ComboWarrantytype.Text, 1, 1))
                dset = New DataSet
                myAdapter.Fill(dset, "Jobhead")
                dttable = dset.Tables("Jobhead")
                If mChkprintdata = "P" Then
                    If dttable.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                'Chang Artel
                Dim mArcode As String
                Dim mArtel As String = ""
                For i As Integer = 0 To dttable.Rows.Count - 1 Step 1
                    dtrow = dttable.Rows(i)
                    mArcode = dtrow.Item("Arcode")
                    mArtel = ShowArtel(mArcode)
                    dtrow = dttable.Rows(i)
                    dtrow.BeginEdit()
                    dtrow.Item("Artel") = mArtel
                    dtrow.EndEdit()
                Next
                _report.ScriptLanguage = StiReportLanguageType.VB
                _report.Load(mReportPath)
                _report.Compile()
                _report("Companyname") = myCompanyName
                _report("Printname") = myUserName
                _report("ShowCondition") = mShowCondition
                _report.RegData(dset)
                If mChkprintdata = "P" Then
                    _report.Show()
                Else
                    _report.Design()
                End If
                myConn.Close()
            End If

            ' By machine number: a LIKE match on Machineno inside the Days range, ordered by
            ' Docno. The value comes from TxtMachineno, which is visible only for this criterion.
            If RadioButton9.Checked = True Then
                mReportPath = myReportPath + "\Rep_jobbymachineno.mrt"
                mShowCondition = LbMachineNo.Text + " : " + TxtMachineno.Text
                str = "Select *From Jobhead "
                str &= " Where Machineno  Like @Machineno "
                str &= "And Days Between " & SeekDate(TxtBeginday.DateTime)
                str &= "And " & SeekDate(TxtEndday.DateTime) & ""
                str &= "Order By Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(str, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(str, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(str, myConn)
                End Select
                ' The text is wrapped in % on both sides, so it matches anywhere in the value. For
                ' example, "12" matches "A123" and "120". An empty box gives "%%", which matches
                ' every non-null Machineno. A % or _ typed by the user also acts as a wildcard.
                AddParameter(myAdapter.SelectCommand, "@Machineno", "%" & TxtMachineno.Text & "%")
                dset = New DataSet
                myAdapter.Fill(dset, "Jobhead")
                dttable = dset.Tables("Jobhead")
                If mChkprintdata = "P" Then
                    If dttable.Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                'Chang Artel
                Dim mArcode As String
                Dim mArtel As String = ""
                For i As Integer = 0 To dttable.Rows.Count - 1 Step 1
                    dtrow = dttable.Rows(i)
                    mArcode = dtrow.Item("Arcode")
                    mArtel = ShowArtel(mArcode)
                    dtrow = dttable.Rows(i)
                    dtrow.BeginEdit()
                    dtrow.Item("Artel") = mArtel
                    dtrow.EndEdit()
                Next
                _report.ScriptLanguage = StiReportLanguageType.VB
                _report.Load(mReportPath)
                _report.Compile()
                _report("Companyname") = myCompanyName
                _report("Printname") = myUserName
                _report("ShowCondition") = mShowCondition
                _report.RegData(dset)
                If mChkprintdata = "P" Then
                    _report.Show()
                Else
                    _report.Design()
                End If
                myConn.Close()
            End If


        Catch ex As Exception
            ' Any failure, such as a missing template, a SQL error or a failed conversion, shows
            ' mErrorMsg with the exception message. Branches after the failing one are not run.
            MessageBox.Show(mErrorMsg & ex.Message _
            , "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on every way out of the Try, including the early Exit Sub after an empty
            ' result, so the connection is always closed and the cursor reset.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns at most four phone numbers for one customer code, joined by commas, each followed by
    ''' "-" and the extension when Arphoneext is not empty. It uses the shared myConn, which must
    ''' already be open, and replaces the shared myCmd and mySqldr. No other reader on that
    ''' connection may still be open when it is called.
    ''' </summary>
    Function ShowArtel(ByVal ChkArcode As String) As String
        'ChangArcode Artel 
        Select Case myDatabasetype
            Case 0 'MsAccess
                myCmd = New OleDb.OleDbCommand
            Case 1 'MsSqlserver
                myCmd = New SqlClient.SqlCommand
            Case 2 'MySqlserver
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mArtel As String = "", mTemp As String = ""
        Dim I, C As Integer
        Dim sql As String = "Select * From Arphone Where Arcode=@Arcode"

        With myCmd
            .CommandType = CommandType.Text
            .CommandText = sql
            .Connection = myConn
            AddParameter(myCmd, "@Arcode", ChkArcode)
            mySqldr = .ExecuteReader
        End With
        ' C counts the rows read, and only rows 1 to 4 pass the C < 5 test. Later rows are read
        ' and skipped.
        C = 0
        I = 0
        Do While mySqldr.Read
            C = C + 1
            If C < 5 Then
                ' Every entry starts with a comma, so no first-item check is needed. The leading
                ' comma is cut off after the loop.
                mTemp &= "," & mySqldr.Item("Arphoneno").ToString
                If mySqldr.Item("Arphoneext").ToString.Length <> 0 Then
                    mTemp &= "-" & mySqldr.Item("Arphoneext")
                End If
            End If
        Loop
        ' The reader is closed before returning because the next call, one per report row, opens
        ' another reader on the same connection.
        mySqldr.Close()
        If mTemp.Length > 0 Then
            ' Example: rows ("021", ext "12") and ("089", no ext) build ",021-12,089", and Mid
            ' from character 2 gives "021-12,089". With no rows mTemp stays empty and "" is
            ' returned.
            mArtel = Mid(mTemp, 2, mTemp.Length)
        End If
        Return mArtel
    End Function

    ''' <summary>
    ''' Opens the lookup that suits the active criterion, a customer-code lookup for RadioButton4
    ''' and a machine-location lookup for RadioButton9. The pick comes back through
    ''' myFormParameterStrA. A blank or whitespace-only value leaves the target box as it was.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeek1.Click

        If RadioButton4.Checked = True Then
            Dim _Frm As New Frm_seekarcode
            _Frm.Location = New Point(129, 101)
            _Frm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If
        If RadioButton9.Checked = True Then
            Dim _Frm As New Frm_seekmachinelocationcode
            _Frm.Location = New Point(129, 101)
            _Frm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtMachineno.Text = myFormParameterStrA
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works the same way as BtnSeek1, writing the chosen customer code into TxtCode2 when one of
    ''' criteria 2 to 5 is selected.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeek2.Click
        If RadioButton2.Checked = True Or RadioButton3.Checked = True _
            Or RadioButton4.Checked = True Or RadioButton5.Checked = True Then
            Dim _Frm As New Frm_seekarcode
            _Frm.Location = New Point(129, 101)
            _Frm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode2.Text = myFormParameterStrA
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each RadioButtonN_Click sets the visibility of every criterion input, not just its own, so
    ''' switching from any other criterion leaves no stale control showing. Each one also resets
    ''' both dates to today. Unlike the others, this handler keeps the code boxes' text.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCurrstatus.Visible = False
        LbMachineNo.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbWarrantytype.Visible = False
        LbPaytype.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboWarrantytype.Visible = False
        TxtMachineno.Visible = False
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now()
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now()
    End Sub

    ''' <summary>
    ''' Shows the status caption and combo. The combo keeps its current selection, and both code
    ''' boxes are emptied.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton2.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCurrstatus.Visible = True
        LbMachineNo.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbWarrantytype.Visible = False
        LbPaytype.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = True
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboWarrantytype.Visible = False
        TxtMachineno.Visible = False
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now()
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now()
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Shows ComboServicetype with LbPaytype as its caption, the same caption PrintData's
    ''' service-type branch puts in its condition text.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton3.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCurrstatus.Visible = False
        LbMachineNo.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbWarrantytype.Visible = False
        LbPaytype.Visible = True
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = True
        ComboWarrantytype.Visible = False
        TxtMachineno.Visible = False
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now()
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now()
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' The only criterion that shows TxtCode1 and BtnSeek1, for typing or looking up a customer
    ''' code. The box is emptied so the previous code is not reused by accident.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton4.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = True
        LbEndcode.Visible = False
        LbCurrstatus.Visible = False
        LbMachineNo.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbWarrantytype.Visible = False
        LbPaytype.Visible = False
        TxtCode1.Visible = True
        TxtCode2.Visible = False
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboWarrantytype.Visible = False
        TxtMachineno.Visible = False
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now()
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now()
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Shows ComboJobtype and its caption, whose first character PrintData uses as the Jobtype
    ''' filter.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton5.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCurrstatus.Visible = False
        LbMachineNo.Visible = False
        LbJobtype.Visible = True
        LbServicetype.Visible = False
        LbWarrantytype.Visible = False
        LbPaytype.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = True
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboWarrantytype.Visible = False
        TxtMachineno.Visible = False
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now()
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now()
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Shows ComboPaytype with LbServicetype as its caption, matching the caption PrintData's
    ''' pay-type branch uses in its condition text.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton6.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCurrstatus.Visible = False
        LbMachineNo.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = True
        LbWarrantytype.Visible = False
        LbPaytype.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ComboPaytype.Visible = True
        ComboServicetype.Visible = False
        ComboWarrantytype.Visible = False
        TxtMachineno.Visible = False
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now()
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now()
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Shows only the two date pickers, which PrintData's final-day branch reads as the Finalday
    ''' range. TxtFinalday is reset but kept hidden.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton7.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCurrstatus.Visible = False
        LbMachineNo.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbWarrantytype.Visible = False
        LbPaytype.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboWarrantytype.Visible = False
        TxtMachineno.Visible = False
        TxtFinalday.Visible = False
        TxtFinalday.DateTime = Date.Now()
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now()
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now()
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Shows ComboWarrantytype and its caption. The pickers stay visible because the warranty query
    ''' still limits Days to their range.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton8.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCurrstatus.Visible = False
        LbMachineNo.Visible = False
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbWarrantytype.Visible = True
        LbPaytype.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboWarrantytype.Visible = True
        TxtMachineno.Visible = False
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now()
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now()
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    ''' <summary>
    ''' Shows TxtMachineno for the substring filter on Machineno. The date pickers still bound Days
    ''' in the query.
    ''' </summary>
    Private Sub RadioButton9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton9.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbCurrstatus.Visible = False
        LbMachineNo.Visible = True
        LbJobtype.Visible = False
        LbServicetype.Visible = False
        LbWarrantytype.Visible = False
        LbPaytype.Visible = False
        ' The pickers are hidden here and shown again further down, and the later assignment wins,
        ' so both stay visible.
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboCurrstatus.Visible = False
        ComboJobtype.Visible = False
        ComboPaytype.Visible = False
        ComboServicetype.Visible = False
        ComboWarrantytype.Visible = False
        TxtMachineno.Visible = True
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now()
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now()
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub


End Class
