' Lets the user pick one of five report criteria (a date range, optionally narrowed by buy type,
' tax type, Apcode or Stcode) and opens a Stimulsoft report over rows of Pohead or View_po, either
' as a preview or in the report designer. On load the form applies a per-form language file, reads
' the user's Permission row to decide whether preview and design are allowed, then resets the
' criteria. PrintData opens the shared myConn and fills a DataSet from a query built out of the
' criteria. For three of the options it calls ShowAptel once per row to fill the Aptel column,
' then hands the data to the report template. ShowAptel swaps the shared myConn for a connection
' of its own and restores the caller's afterwards, so it can run while PrintData's connection is
' still in use.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports Stimulsoft.Report
Partial Public Class Frm_reppo
    ''' <summary>
    ''' Permission flags start as "Y", so when CleckPermission finds no Permission row for this user
    ''' and form, or fails, preview and design both stay allowed; only an exact "N" (compared after
    ''' upper-casing) blocks an action.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Default message texts used in message boxes; SetLanguage replaces each one when the language
    ''' file has a MSG line with the key WAN1, WAN2, DUP, NFD or ERR. mErrorMsg is a prefix that is
    ''' always followed by the exception message.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Keyboard shortcuts for the whole form: Enter and Down move focus forward by sending Tab, Up
    ''' sends Shift+Tab (the "+" prefix in SendKeys means Shift), F4 resets the criteria, F5
    ''' previews, F6 opens the designer, F9 closes the form and F12 passes the title through
    ''' SwitchMode.
    ''' </summary>
    Private Sub Frm_reppo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
        ' The equality binds tighter than And, so this reads as Control held together with the L
        ' key. The form name is passed to the language dialog through the shared
        ' myFormParameterStrA, and the dialog is skipped entirely when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FFrm_language As Frm_language
                FFrm_language = New Frm_language
                FFrm_language.Location = New System.Drawing.Point(129, 101)
                FFrm_language.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks the Enter character as handled so it is not passed on as a keystroke, because KeyDown
    ''' has already turned Enter into a Tab.
    ''' </summary>
    Private Sub Frm_reppo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the language file is created and applied first, so the title saved next
    ''' is the translated one. Permissions are then read before ClearText, so the toolbar buttons
    ''' are already disabled by the time the user can act.
    ''' </summary>
    Private Sub Frm_reppo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns line by line, splits each line on commas and uses the
    ''' first field as a tag that picks the handler for the rest of the fields. MSG lines instead
    ''' use the second field as the message key. If the file does not exist, the built-in texts and
    ''' designer labels stay as they are.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(mFilename) Then Exit Sub
        Using reader As StreamReader = File.OpenText(mFilename)
            Dim mLine As String = reader.ReadLine
            Dim mWord() As String
            Dim mLang As String
            ' Both combo lists are emptied before the file is read; no other code in this class
            ' adds items to them. RadioButton2 and RadioButton3 later set SelectedIndex to 0, so
            ' each list needs at least one item by then.
            ComboBuytype.Items.Clear()
            ComboTaxtype.Items.Clear()
            While Not mLine Is Nothing
                mWord = Split(mLine, ",")
                mLang = Trim(mWord(0))
                If mLang = "LAB" Or mLang = "BTN" Or mLang = "CHB" Or mLang = "TOT" Or mLang = "GRB" Or mLang = "TAB" Then ShowLangText(Me, TabControl, ToolTip, mWord)
                If mLang = "RBT" Then ShowLangRadio(Me, TabControl, mWord)
                If mLang = "CMB" Then ShowLangCombo(Me, TabControl, mWord)
                If mLang = "FRM" Then ShowLangForm(Me, mWord)
                If mLang = "TST" Or mLang = "TSP" Then ShowLangToolStrip(Me, mWord)
                If mLang = "MSG" Then
                    If mWord(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(mWord(1), mWord)
                    If mWord(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(mWord(1), mWord)
                    If mWord(1) = "DUP" Then mDupMsg = ShowLangMSG(mWord(1), mWord)
                    If mWord(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mWord(1), mWord)
                    If mWord(1) = "ERR" Then mErrorMsg = ShowLangMSG(mWord(1), mWord)
                End If
                mLine = reader.ReadLine
                ' Reading stops at the end of the file, where VB Trim turns Nothing into an empty
                ' string, and also at the first blank line. Any lines after a blank line are
                ' therefore ignored.
                If Trim(mLine).Length = 0 Then Exit While
            End While
            reader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted SQL literal by doubling each quote, for
    ''' example O'Neil becomes O''Neil. For MySQL (myDatabasetype 2) backslashes are doubled first,
    ''' so a\b becomes a\\b before the quote step.
    ''' </summary>
    Private Function SqlQuote(ByVal mValue As String) As String
        If myDatabasetype = 2 Then mValue = Replace(mValue, "\", "\\")
        Return Replace(mValue, "'", "''")
    End Function

    ''' <summary>
    ''' myDatabasetype chooses the provider: 0 is OleDb, 1 is SqlClient and 2 is MySql. Any other
    ''' value leaves myConn and myCmd as they were before this call.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mStrsql As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mStrsql = "Select * From Permission Where Usercode='" & SqlQuote(myUserCode) & "' "
            mStrsql = mStrsql & "And Formname='" & mFormname & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrsql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching Permission row is read. When several rows match the same
            ' user and form, the later ones have no effect.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Besides setting the flags, a "N" disables the matching toolbar button. PrintData
                ' checks the flags again, so the F5 and F6 shortcuts are blocked as well.
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Puts the criteria back into the date-range-only layout of option 1, sets both dates to
    ''' today, empties the code box and moves focus to the first option.
    ''' </summary>
    Private Sub ClearText()
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboBuytype.Visible = False
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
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
    ''' mChkprintdata "P" previews the report with Show; any other value, as F6 and the Design
    ''' button pass "D", opens the designer. The matching permission flag is checked before any
    ''' connection is made.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection

            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        ' One StiReport object is created per call; the branch for the checked option loads a
        ' template from myReportPath into it.
        Dim myReport As New StiReport
        Dim mStrsql As String = ""
        Dim mPathreport As String = ""
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim ds As DataSet
            Dim i, j As Integer
            Dim mRow As DataRow

            ' Option 1 filters Pohead on the Days range only. SeekDate's result is placed into the
            ' SQL text without quotes around it, and rows are ordered by Days, then Docno.
            If RadioButton1.Checked = True Then
                mPathreport = myReportPath & "\Rep_pobyday.mrt"
                mStrsql = "Select * From Pohead "
                mStrsql = mStrsql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                mStrsql = mStrsql & "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mStrsql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mStrsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mStrsql, myConn)
                End Select
                ds = New DataSet
                myAdapter.Fill(ds, "Pohead")
                ' An empty result stops only a preview, showing the not-found message. In design
                ' mode the template still opens with the empty DataSet so its layout can be
                ' edited. The Finally block below still runs after this Exit Sub.
                If mChkprintdata = "P" Then
                    If ds.Tables("Pohead").Rows.Count = 0 Then
                        Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Dim mApcode As String
                Dim mAptel As String = ""
                ' Writes each row's phone text from ShowAptel into the Aptel column of the filled
                ' table. This needs the Pohead result to contain an Aptel column, and it costs one
                ' extra query per row.
                For i = 0 To ds.Tables("Pohead").Rows.Count - 1
                    mRow = ds.Tables("Pohead").Rows(i)
                    mApcode = mRow.Item("Apcode")
                    mAptel = ShowAptel(mApcode)
                    mRow = ds.Tables("Pohead").Rows(i)
                    With mRow
                        .BeginEdit()
                        .Item("Aptel") = mAptel
                        .EndEdit()
                    End With
                Next
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mPathreport)
                ' The template is compiled before its variables are assigned. Companyname,
                ' Printname and ShowCondition are set by name, so the .mrt file must define
                ' variables with those names.
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                ' ShowCondition repeats the translated label texts together with the entered
                ' values, so the printed header shows the criteria in the current language.
                myReport("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & ""
                myReport.RegData(ds)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Option 2 adds a Buytype filter that uses only the first character of the combo text;
            ' text starting with "A" gives Buytype ='A'.
            If RadioButton2.Checked = True Then
                mPathreport = myReportPath & "\Rep_pobybuytype.mrt"
                mStrsql = "Select *From Pohead "
                mStrsql = mStrsql & " Where Buytype ='" & Mid(ComboBuytype.Text, 1, 1) & "' "
                mStrsql = mStrsql & "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                mStrsql = mStrsql & "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mStrsql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mStrsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mStrsql, myConn)
                End Select
                ds = New DataSet
                myAdapter.Fill(ds, "Pohead")
                If mChkprintdata = "P" Then
                    If ds.Tables("Pohead").Rows.Count = 0 Then
                        Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Dim mApcode As String
                Dim mAptel As String = ""
                For j = 0 To ds.Tables("Pohead").Rows.Count - 1
                    mRow = ds.Tables("Pohead").Rows(j)
                    mApcode = mRow.Item("Apcode")
                    mAptel = ShowAptel(mApcode)
                    mRow = ds.Tables("Pohead").Rows(j)
                    With mRow
                        .BeginEdit()
                        .Item("Aptel") = mAptel
                        .EndEdit()
                    End With
                Next
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mPathreport)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label3.Text & ": " & ComboBuytype.Text
                myReport.RegData(ds)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Option 3 works the same way as option 2 but filters Taxtype on the first character
            ' of the tax-type combo text, and uses the tax-type template.
            If RadioButton3.Checked = True Then
                mPathreport = myReportPath & "\Rep_pobytaxtype.mrt"
                mStrsql = "Select *From Pohead "
                mStrsql = mStrsql & " Where Taxtype ='" & Mid(ComboTaxtype.Text, 1, 1) & "' "
                mStrsql = mStrsql & "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                mStrsql = mStrsql & "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mStrsql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mStrsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mStrsql, myConn)
                End Select

                ds = New DataSet
                myAdapter.Fill(ds, "Pohead")
                If mChkprintdata = "P" Then
                    If ds.Tables("Pohead").Rows.Count = 0 Then
                        Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Dim mApcode As String
                Dim mAptel As String = ""
                For j = 0 To ds.Tables("Pohead").Rows.Count - 1
                    mRow = ds.Tables("Pohead").Rows(j)
                    mApcode = mRow.Item("Apcode")
                    mAptel = ShowAptel(mApcode)
                    mRow = ds.Tables("Pohead").Rows(j)
                    With mRow
                        .BeginEdit()
                        .Item("Aptel") = mAptel
                        .EndEdit()
                    End With
                Next
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mPathreport)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label4.Text & ": " & ComboTaxtype.Text
                myReport.RegData(ds)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Option 4 filters on Apcode only when the code box is not empty; otherwise every
            ' Apcode in the date range is included. Unlike options 1 to 3, this option does not
            ' fill Aptel.
            If RadioButton4.Checked = True Then
                mPathreport = myReportPath & "\Rep_pobyapcode.mrt"
                mStrsql = "Select *  From Pohead "
                mStrsql = mStrsql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                If TxtCode1.Text <> "" Then
                    mStrsql = mStrsql & "And Apcode ='" & SqlQuote(TxtCode1.Text) & "'"
                End If
                mStrsql = mStrsql & "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mStrsql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mStrsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mStrsql, myConn)
                End Select

                ds = New DataSet
                myAdapter.Fill(ds, "Pohead")
                If mChkprintdata = "P" Then
                    If ds.Tables("Pohead").Rows.Count = 0 Then
                        Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mPathreport)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label5.Text & ": " & TxtCode1.Text & ""
                myReport.RegData(ds)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Option 5 reads View_po instead of Pohead, optionally filtered on Stcode. The DataSet
            ' table is named View_po, so the template's data source must use that name.
            If RadioButton5.Checked = True Then
                mPathreport = myReportPath & "\Rep_pobystcode.mrt"
                mStrsql = "Select *  From View_po "
                mStrsql = mStrsql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                If TxtCode1.Text <> "" Then
                    mStrsql = mStrsql & "And Stcode ='" & SqlQuote(TxtCode1.Text) & "'"
                End If
                mStrsql = mStrsql & "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mStrsql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mStrsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mStrsql, myConn)
                End Select

                ds = New DataSet
                myAdapter.Fill(ds, "View_po")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_po").Rows.Count = 0 Then
                        Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mPathreport)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label6.Text & ": " & TxtCode1.Text & ""
                myReport.RegData(ds)
                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns up to four phone numbers for an Apcode, joined by commas, with "-extension" appended
    ''' when Apphoneext is not empty. For example, the rows 021 and 022 with extension 12 give
    ''' ",021,022-12", which becomes "021,022-12". It returns an empty string when there are no rows
    ''' or when an error occurs.
    ''' </summary>
    Public Function ShowAptel(ByVal ChkApcode As String) As String
        ' The shared myConn is saved here and restored in Finally, because PrintData calls this
        ' function while its own connection is open. Without the restore, PrintData's later Close
        ' would act on this function's connection instead of its own. myCmd and mySqldr are still
        ' replaced, since they are shared too.
        Dim mCallerConn = myConn
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim ds As DataSet
        Dim ChkSql As String = ""
        Dim mTel As String = ""
        Dim mChktel As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ChkSql = "Select * From Apphone Where Apcode='" & SqlQuote(ChkApcode) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = ChkSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            Dim mRow As Integer = 0
            Dim I As Integer = 0
            Do While mySqldr.Read()
                mRow = mRow + 1
                ' mRow counts every row read, but only rows 1 to 4 pass the "< 5" test. Any
                ' further rows are still read and then ignored.
                If mRow < 5 Then
                    mChktel = mChktel & "," + mySqldr.Item("Apphoneno")
                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                        mChktel = mChktel & "-" & mySqldr.Item("Apphoneext")
                    End If
                End If
            Loop
            mySqldr.Close()
            ' Mid starting at character 2 drops the leading comma that the first number added. The
            ' length argument only needs to reach the end of the string.
            If mChktel.Length > 0 Then mTel = Mid(mChktel, 2, mChktel.Length)
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            myConn.Close()
            myConn = mCallerConn
        End Try
        Return mTel
    End Function

    ''' <summary>
    ''' Opens the supplier lookup for option 4 or the stock lookup for option 5. The chosen code
    ''' comes back through the shared myFormParameterStrA and is copied into the code box only when
    ''' it is not blank, so cancelling keeps the current text.
    ''' </summary>
    Private Sub BtnSeek1_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton4.Checked = True Then
            Dim myform As New Frm_seekapcode
            myform.Location = New System.Drawing.Point(129, 101)
            myform.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If
        If RadioButton5.Checked = True Then
            Dim myform As New Frm_seekstcode
            myform.Location = New System.Drawing.Point(129, 101)
            myform.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each option's Click handler shows only the labels and inputs that option uses; the date
    ''' range stays visible for every option. Options 2 to 5 also empty the code box, but option 1
    ''' leaves it unchanged.
    ''' </summary>
    Private Sub RadioButton1_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton1.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboBuytype.Visible = False
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
    End Sub

    Private Sub RadioButton2_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton2.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboBuytype.Visible = True
        ' Selecting the first item gives the Buytype filter a value immediately; this throws if
        ' the language file supplied no combo items.
        ComboBuytype.SelectedIndex = 0

        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
    End Sub

    Private Sub RadioButton3_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton3.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = True
        Label5.Visible = False
        Label6.Visible = False
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboBuytype.Visible = False
        ComboTaxtype.Visible = True
        ' As with the buy-type list, the first tax-type item is selected, so the list must not be
        ' empty.
        ComboTaxtype.SelectedIndex = 0
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
    End Sub

    Private Sub RadioButton4_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton4.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = True
        Label6.Visible = False
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboBuytype.Visible = False
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
    End Sub

    Private Sub RadioButton5_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton5.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = True
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboBuytype.Visible = False
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
    End Sub
End Class
