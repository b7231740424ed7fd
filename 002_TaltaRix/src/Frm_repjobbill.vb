' Builds the job-bill reports. The user picks one of eight report modes with radio buttons, fills
' in the date range plus that mode's code or combo filter, and then either shows the report or
' opens it in the Stimulsoft designer. On load the form applies the language file, reads the
' user's rights for this form from the Permission table, and resets the inputs to the by-day mode.
' PrintData opens the shared connection and looks up names for the entered codes. It then fills a
' DataSet table named Jobbillhead with the mode's query and hands it, with company name, user name
' and condition text, to that mode's .mrt layout. The form uses the program-wide myConn, myCmd,
' mySqldr and myAdapter objects, and lookup forms return their choice through myFormParameterStrA.
Imports System.Data
Imports System.Drawing.Printing
Imports System.IO
Imports System.Windows.Forms
Public Class Frm_repjobbill
    ''' <summary>
    ''' Rights for open, print and design. They start as "Y", and CleckPermission replaces them from
    ''' the Permission row for this user and form, so a user with no matching row keeps every right.
    ''' PrintData checks mCanprint or mCandesign before doing any work.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Default message texts. SetLanguage replaces each one when the language file has a MSG line
    ''' with the matching key (ERR, WAN1, WAN2, NFD, DUP). mErrorMsg is used as a prefix, with the
    ''' exception text appended after it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' The language file is applied before the caption is stored, so mFormtext holds the translated
    ''' caption. The permission check runs before the user can act, so print and design are already
    ''' disabled when the right is "N". ClearText comes last because it selects the first combo
    ''' items, which SetLanguage may have reloaded.
    ''' </summary>
    Private Sub Frm_repjobbill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'เรียกใช้ภาษา 
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()

        mFormtext = Me.Text

        'ตรวจสอบสิทธิการเรียกใช้งาน
        CleckPermission()

        'Clear ค่าใน Textbox
        ClearText()

    End Sub

    ''' <summary>
    ''' Reads the form's language file line by line, splits each line on commas and dispatches on
    ''' the first field. Control captions and tooltips, radio buttons, combo items, the form caption
    ''' and tool strip items go to the shared ShowLang helpers, and MSG lines replace the message
    ''' fields. If the file is missing, nothing changes, and the combos keep their designer items.
    ''' </summary>
    Private Sub SetLanguage()

        Dim aFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(aFilename) Then
            Exit Sub
        End If

        ' Both combos are emptied only when a language file exists, so from then on their items
        ' come only from the CMB lines in that file.
        ComboSaletype.Items.Clear()
        ComboTaxtype.Items.Clear()

        Dim aLine As String
        Dim aType As String
        Dim aMSG() As String
        Using aReader As StreamReader = File.OpenText(aFilename)
            aLine = aReader.ReadLine
            While (Not aLine Is Nothing)
                aMSG = Split(aLine, ",")
                aType = Trim(aMSG(0))

                If aType = "LAB" Or aType = "BTN" Or aType = "CHB" Or aType = "TOT" Or aType = "GRB" Or aType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, aMSG)
                End If

                If aType = "RBT" Then
                    ShowLangRadio(Me, TabControl, aMSG)
                End If

                If aType = "CMB" Then
                    ShowLangCombo(Me, TabControl, aMSG)
                End If

                If aType = "FRM" Then
                    ShowLangForm(Me, aMSG)
                End If

                If aType = "TST" Or aType = "TSP" Then
                    ShowLangToolStrip(Me, aMSG)
                End If

                If aType = "MSG" Then
                    ' The second field is the message key. A MSG line needs at least two
                    ' comma-separated fields, or aMSG(1) throws IndexOutOfRangeException. A MSG
                    ' line with an unlisted key is read and ignored.
                    If aMSG(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(aMSG(1), aMSG)
                    If aMSG(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(aMSG(1), aMSG)

                    If aMSG(1) = "DUP" Then mDupMsg = ShowLangMSG(aMSG(1), aMSG)
                    If aMSG(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(aMSG(1), aMSG)
                    If aMSG(1) = "ERR" Then mErrorMsg = ShowLangMSG(aMSG(1), aMSG)

                End If

                aLine = aReader.ReadLine
                ' Reading stops at the first blank or whitespace-only line as well as at end of
                ' file, because Trim turns the Nothing returned at end of file into an empty
                ' string. Any lines after a blank line are never applied.
                If (Trim(aLine).Length = 0) Then Exit While
            End While
            aReader.Close()
        End Using

    End Sub

    'ชื่อพารามิเตอร์ใน SQL ตามชนิดฐานข้อมูล (OleDb ใช้ ?)
    Private Function ParamMark(ByVal aName As String) As String
        ' Builds the placeholder for a named parameter. The OleDb provider (type 0) only
        ' understands positional "?" marks, while SqlClient (1) and MySqlClient (2) bind by
        ' "@name". With type 0, "Usercode=" & ParamMark("Usercode") gives "Usercode=?", so values
        ' must be added in the order their marks appear in the SQL. The names given to
        ' AddWithValue only matter for types 1 and 2.
        If myDatabasetype = 0 Then Return "?"
        Return "@" & aName
    End Function

    ''' <summary>
    ''' Creates fresh provider-specific connection and command objects in the shared myConn and
    ''' myCmd, opens the connection, and reads the Permission row for myUserCode and this form's
    ''' name into the three rights fields. Only "N", compared after ToUpper, removes a right. Any
    ''' failure shows mErrorMsg with the exception text and leaves the rights at their defaults.
    ''' </summary>
    Private Sub CleckPermission()

        'ตรวจสอบการใช้งาน Database
        Select Case myDatabasetype
            ' For a myDatabasetype other than 0, 1 or 2 nothing is created here, so whatever
            ' objects are already in myConn and myCmd are used as they are.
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
        Dim mFormname As String = ""
        mFormname = Me.Name

        Try

            With myConn
                'ถ้า Connection เปิดอยู่ให้ปิดก่อน
                If .State = ConnectionState.Open Then .Close()

                'สั่งเปิด Connection
                .ConnectionString = (myStrConn)
                .Open()
            End With

            mSql = "Select * From Permission Where Usercode=" & ParamMark("Usercode") & " "
            mSql &= "And Formname=" & ParamMark("Formname")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                ' Usercode is added before Formname to match the order of the marks in mSql; under
                ' OleDb the parameters bind by position only.
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With

            ' Read moves to the first row if there is one. HasRows then decides whether the stored
            ' rights replace the defaults.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                ' Losing the open right also removes print and design. The form itself stays open,
                ' but F5 and F6 do nothing, because PrintData checks these same fields.
                If mCanopen = "N" Then
                    mCanprint = "N"
                    mCandesign = "N"
                    ToolStripPrint.Enabled = False
                    ToolStripDesign.Enabled = False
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
    ''' Keyboard shortcuts for the whole form. Enter and Down move focus forward by sending Tab, Up
    ''' sends Shift+Tab, F4 resets the inputs, F5 and F6 run PrintData in print or design mode, F9
    ''' closes the form, and Ctrl+L opens the language form. F5 and F6 pass through the same rights
    ''' check as the tool strip buttons.
    ''' </summary>
    Private Sub Frm_repjobbill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'กดปุ่ม enter ให้ tab ไปที่ control ถัดไป
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")

            'ปุ่ม Down Arrow ให้เปลี่ยนไปที่ control ถัดไป
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")

            'ปุ่ม Up Arrow ให้เปลี่ยนไปที่ control ก่อนหน้า
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F4 Then
            'ให้เรียกใช้คำสั่ง คลิกปุ่ม Clear Text
            ClearText()

        ElseIf e.KeyCode = Keys.F5 Then
            'ให้เรียกใช้คำสั่ง คลิกปุ่ม Print
            PrintData("P")

        ElseIf e.KeyCode = Keys.F6 Then
            'ให้เรียกใช้คำสั่ง คลิกปุ่ม Design
            PrintData("D")

        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()

        ElseIf e.Control And e.KeyCode = Keys.L Then
            'ให้เรียกใช้คำสั่ง เปลี่ยนภาษา
            If (myVersion = "SS") Then Exit Sub
            ' The form name is passed to Frm_language through the shared myFormParameterStrA. The
            ' shortcut does nothing when myVersion is "SS".
            myFormParameterStrA = Me.Name
            Dim aFrm As New Frm_language
            aFrm.Location = New Point(129, 101)
            aFrm.ShowDialog()

        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter has already been turned into a Tab in KeyDown. Marking its KeyPress as handled stops
    ''' the character from also reaching the focused control.
    ''' </summary>
    Private Sub Frm_repjobbill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        'ยกเลิกการเรียกใช้ ปุ่ม Enter จาก KeyPress Event
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        'Clear ค่าใน Textbox
        ClearText()
    End Sub
    ''' <summary>
    ''' Puts the form back into the by-day mode. Only the date labels and pickers stay visible, both
    ''' code boxes are emptied, both combos return to their first item and both dates become now.
    ''' The layout is set here directly because setting Checked in code does not raise a radio
    ''' button's Click handler, which is where each mode normally arranges its controls.
    ''' </summary>
    Private Sub ClearText()
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbTaxtype.Visible = False
        LbSaletype.Visible = False
        LbPdcode.Visible = False
        LbBrandcode.Visible = False

        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Text = ""

        ComboTaxtype.Visible = False
        ' Setting SelectedIndex to 0 throws ArgumentOutOfRangeException when a combo has no items,
        ' so both combos must be filled before this runs.
        ComboTaxtype.SelectedIndex = 0

        ComboSaletype.Visible = False
        ComboSaletype.SelectedIndex = 0

        RadioButton1.Checked = False
        RadioButton1.Focus()

        TxtBeginday.Visible = True
        TxtEndday.Visible = True

        ' Begin and end start on the same day, so an immediate F5 after opening covers a single
        ' date.
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now


        ' Checking RadioButton1 unchecks whichever radio button in the same container was checked,
        ' so PrintData takes the by-day branch.
        RadioButton1.Checked = True

    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        'Call Sub ระบบจะเรียกใช้ Report ตามเลขที่เก็บใน reportCode
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        'Call Sub ระบบจะเรียกใช้ Report ตามเลขที่เก็บใน reportCode
        PrintData("D")
    End Sub

    ''' <summary>
    ''' Runs the report for whichever radio button is checked. An argument of "P" shows the report;
    ''' any other value opens the designer, and each path first needs its matching right. The steps
    ''' are: make a new command, open myConn, look up names for the entered codes, then run one If
    ''' block per mode. Each block fills a DataSet, loads and compiles the .mrt layout, sets its
    ''' Companyname, Printname and ShowCondition variables and registers the data. With a single
    ''' radio button checked, one block runs.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)

        'ตรวจสอบสิทธิการเรียกใช้งาน Print
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        'ตรวจสอบการใช้งาน Database
        Select Case myDatabasetype
            ' A new command object starts with no parameters, so values left on myCmd by
            ' CleckPermission are not sent with the lookups below.
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        'เรียกใช้งาน Dataset
        Dim mDs As DataSet
        Dim mDt As DataTable
        Dim mSql As String
        Dim mCriteria As String
        Dim mReportPath As String

        ' The report object is created before the Try and gets a layout only inside the block for
        ' the checked mode.
        Dim myReportdoc As New Stimulsoft.Report.StiReport

        Dim mArname As String = ""
        Dim mArname1 As String = ""
        Dim mLookupCode As String = ""

        Dim mCount As Integer = 0

        Try
            ' The cursor and the connection are restored in Finally, which also runs on each Exit
            ' Sub inside this Try.
            Cursor.Current = Cursors.WaitCursor

            With myConn
                'ถ้า Connection เปิดอยู่ให้ปิดก่อน
                If .State = ConnectionState.Open Then .Close()

                'สั่งเปิด Connection
                .ConnectionString = (myStrConn)
                .Open()
            End With

            'Get จาก ชื่อลูกค้า-ผู้ขาย ตัวแรก
            mArname = ""
            mArname1 = ""


            ' The customer range is the only mode that needs two names. The begin code's Arname is
            ' read here into mArname, and the shared query below reads the end code's Arname into
            ' mArname1. In product and brand modes, that single lookup fills mArname with the
            ' description instead.
            If RadioButton2.Checked = True Then

                mSql = "Select * From Arcode Where  Arcode=" & ParamMark("Code") & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    ' The same myCmd runs a second lookup later, so clearing it here and there
                    ' keeps each query to a single @Code parameter.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Code", TxtCode1.Text)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                ' When no row matches, the name stays empty and the condition text shows the code
                ' with a blank name. The report still runs.
                If mySqldr.HasRows = True Then
                    mArname = mySqldr.Item("Arname")
                End If
                mySqldr.Close()

                mSql = "Select * From Arcode Where  Arcode=" & ParamMark("Code") & " "
                mLookupCode = TxtCode2.Text


            ElseIf RadioButton3.Checked = True Then
                mSql = "Select * From Pdcode Where  Pdcode=" & ParamMark("Code") & " "
                mLookupCode = TxtCode1.Text

            ElseIf RadioButton4.Checked = True Then
                mSql = "Select * From Brandcode Where  Brandcode=" & ParamMark("Code") & " "
                mLookupCode = TxtCode1.Text

            Else
                ' The by-day, tax-type, sale-type, profit and status modes filter only by dates
                ' and combos, so no name lookup runs for them.
                mSql = ""
            End If

            ' mSql is empty for modes without a code, which skips the lookup. In customer mode it
            ' holds the end-code query prepared above, bound to TxtCode2.
            If mSql.Length <> 0 Then

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Code", mLookupCode)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    If RadioButton2.Checked = True Then
                        mArname1 = mySqldr.Item("Arname")
                    ElseIf RadioButton3.Checked = True Then
                        mArname = mySqldr.Item("Pddes")
                    ElseIf RadioButton4.Checked = True Then
                        mArname = mySqldr.Item("Branddes")
                    End If

                End If
                mySqldr.Close()
            End If


            ' By-day report: every bill whose Days lies between the two dates, both ends included
            ' as Between does, except rows whose Salestatus is '3', sorted by Docno.
            If RadioButton1.Checked = True Then
                mReportPath = myReportPath & "\Rep_jobbillbyday.mrt"
                ' The condition text printed on the report is built from the label captions and
                ' the pickers' displayed text, so it follows the current language and the pickers'
                ' date format.
                mCriteria = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text


                mSql = "Select * From Jobbillhead "
                ' The dates are placed into the SQL text as SeekDate returns them rather than as
                ' parameters, so that result has to be a date literal the current database
                ' accepts.
                mSql &= "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                mSql &= "And Salestatus <> '3' "
                mSql &= "Order By Docno"

                ' The adapter and its command must belong to the same provider as myConn, so they
                ' are chosen by myDatabasetype again. The same pattern repeats in every block
                ' below.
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

                mDs = New DataSet
                ' Filling under the name Jobbillhead names the DataTable that RegData registers.
                ' Every mode uses this name, including the profit query over two tables, so all
                ' the layouts read a source with the same name.
                myAdapter.Fill(mDs, "Jobbillhead")

                mDt = mDs.Tables("Jobbillhead")
                'Call Report 
                If (mChkprintdata = "P") Then
                    If (mDt.Rows.Count = 0) Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' The layout's scripts are compiled as VB after loading, and the variables are set
                ' afterwards on the compiled report.
                myReportdoc.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportdoc.Load(mReportPath)
                myReportdoc.Compile()

                ' Every layout receives the company name, the printing user's name and the
                ' condition text built above.
                myReportdoc("Companyname") = myCompanyName
                myReportdoc("Printname") = myUserName
                myReportdoc("ShowCondition") = mCriteria

                myReportdoc.RegData(mDs)
                If mChkprintdata = "P" Then
                    myReportdoc.Show()  'แสดง report
                Else
                    myReportdoc.Design() 'แสดงหน้า design
                End If

                myConn.Close()

            End If

            ' Customer range: Arcode Between the two entered codes, compared as text with both
            ' ends included. For example, codes A001 and A010 take A001, A005 and A010 but not
            ' A011. A begin code greater than the end code returns no rows, and two empty boxes
            ' match only an empty Arcode.
            If RadioButton2.Checked = True Then
                mReportPath = myReportPath & "\Rep_jobbillbyarcode.mrt"
                mCriteria = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & "   " & LbBegincode.Text & ": " & TxtCode1.Text & "- " & mArname & "   " & LbEndcode.Text & ": " & TxtCode2.Text & "- " & mArname1


                mSql = "Select * From Jobbillhead "
                mSql &= "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                mSql &= " And Arcode Between " & ParamMark("Code1") & " And " & ParamMark("Code2") & " "
                mSql &= "And Salestatus <> '3' "
                mSql &= "Order By Docno"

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
                ' Code1 is added before Code2 so that, under OleDb, the begin value binds to the
                ' first "?" and the end value to the second.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code1", TxtCode1.Text)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code2", TxtCode2.Text)

                mDs = New DataSet
                myAdapter.Fill(mDs, "Jobbillhead")

                mDt = mDs.Tables("Jobbillhead")
                'Call Report 
                If (mChkprintdata = "P") Then
                    If (mDt.Rows.Count = 0) Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportdoc.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportdoc.Load(mReportPath)
                myReportdoc.Compile()

                myReportdoc("Companyname") = myCompanyName
                myReportdoc("Printname") = myUserName
                myReportdoc("ShowCondition") = mCriteria

                myReportdoc.RegData(mDs)
                If mChkprintdata = "P" Then
                    myReportdoc.Show()  'แสดง report
                Else
                    myReportdoc.Design() 'แสดงหน้า design
                End If

                myConn.Close()

            End If


            ' Product filter: Pdcode Like %code%, with the wildcards added to the value rather
            ' than the SQL, so the entered code matches anywhere in the value. For example, 12
            ' matches A123 and 120. An empty box sends %%, which matches every non-Null Pdcode.
            If RadioButton3.Checked = True Then
                mReportPath = myReportPath & "\Rep_jobbillbypdcode.mrt"
                mCriteria = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & "   " & LbPdcode.Text & ": " & TxtCode1.Text & "-" & mArname


                mSql = "Select * From Jobbillhead "
                mSql &= "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                mSql = mSql & " And Pdcode Like " & ParamMark("Code") & "  "
                mSql &= "And Salestatus <> '3' "
                mSql &= "Order By Docno"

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
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code", "%" & TxtCode1.Text & "%")

                mDs = New DataSet
                myAdapter.Fill(mDs, "Jobbillhead")

                mDt = mDs.Tables("Jobbillhead")
                'Call Report 
                If (mChkprintdata = "P") Then
                    If (mDt.Rows.Count = 0) Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportdoc.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportdoc.Load(mReportPath)
                myReportdoc.Compile()

                myReportdoc("Companyname") = myCompanyName
                myReportdoc("Printname") = myUserName
                myReportdoc("ShowCondition") = mCriteria

                myReportdoc.RegData(mDs)
                If mChkprintdata = "P" Then
                    myReportdoc.Show()  'แสดง report
                Else
                    myReportdoc.Design() 'แสดงหน้า design
                End If

                myConn.Close()

            End If

            ' Brand filter: the same contains match as the product filter, applied to Brandcode.
            If RadioButton4.Checked = True Then
                mReportPath = myReportPath & "\Rep_jobbillbybrandcode.mrt"
                mCriteria = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & "   " & LbBrandcode.Text & ": " & TxtCode1.Text & "-" & mArname


                mSql = "Select * From Jobbillhead "
                mSql &= "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                mSql = mSql & " And Brandcode  Like " & ParamMark("Code") & "  "
                mSql &= "And Salestatus <> '3' "
                mSql &= "Order By Docno"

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
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code", "%" & TxtCode1.Text & "%")

                mDs = New DataSet
                myAdapter.Fill(mDs, "Jobbillhead")

                mDt = mDs.Tables("Jobbillhead")
                'Call Report 
                If (mChkprintdata = "P") Then
                    If (mDt.Rows.Count = 0) Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportdoc.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportdoc.Load(mReportPath)
                myReportdoc.Compile()

                myReportdoc("Companyname") = myCompanyName
                myReportdoc("Printname") = myUserName
                myReportdoc("ShowCondition") = mCriteria

                myReportdoc.RegData(mDs)
                If mChkprintdata = "P" Then
                    myReportdoc.Show()  'แสดง report
                Else
                    myReportdoc.Design() 'แสดงหน้า design
                End If

                myConn.Close()

            End If


            ' Tax-type filter: Taxtype is compared with only the first character of the combo's
            ' displayed text, so each item must begin with its code character. For example, an
            ' item reading "1 …" sends "1".
            If RadioButton5.Checked = True Then
                mReportPath = myReportPath & "\Rep_jobbillbytaxtype.mrt"


                mCriteria = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & "   " & LbTaxtype.Text & ": " & ComboTaxtype.Text


                mSql = "Select * From Jobbillhead "
                mSql &= "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                mSql = mSql & " And Taxtype=" & ParamMark("Code") & "  "
                mSql &= "And Salestatus <> '3' "
                mSql &= "Order By Docno"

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
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code", Mid(ComboTaxtype.Text, 1, 1))

                mDs = New DataSet
                myAdapter.Fill(mDs, "Jobbillhead")

                mDt = mDs.Tables("Jobbillhead")
                'Call Report 
                If (mChkprintdata = "P") Then
                    If (mDt.Rows.Count = 0) Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportdoc.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportdoc.Load(mReportPath)
                myReportdoc.Compile()

                myReportdoc("Companyname") = myCompanyName
                myReportdoc("Printname") = myUserName
                myReportdoc("ShowCondition") = mCriteria

                myReportdoc.RegData(mDs)
                If mChkprintdata = "P" Then
                    myReportdoc.Show()  'แสดง report
                Else
                    myReportdoc.Design() 'แสดงหน้า design
                End If

                myConn.Close()
            End If


            ' Sale-type filter: Saletype is compared with the first character of ComboSaletype's
            ' text, by the same rule as the tax-type filter.
            If RadioButton6.Checked = True Then
                mReportPath = myReportPath & "\Rep_jobbillbysaletype.mrt"


                mCriteria = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & "   " & LbSaletype.Text & ": " & ComboSaletype.Text


                mSql = "Select * From Jobbillhead "
                mSql &= "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                mSql = mSql & " And Saletype=" & ParamMark("Code") & "  "
                mSql &= "And Salestatus <> '3' "
                mSql &= "Order By Docno"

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
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code", Mid(ComboSaletype.Text, 1, 1))

                mDs = New DataSet
                myAdapter.Fill(mDs, "Jobbillhead")

                mDt = mDs.Tables("Jobbillhead")
                'Call Report 
                If (mChkprintdata = "P") Then
                    If (mDt.Rows.Count = 0) Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportdoc.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportdoc.Load(mReportPath)
                myReportdoc.Compile()

                myReportdoc("Companyname") = myCompanyName
                myReportdoc("Printname") = myUserName
                myReportdoc("ShowCondition") = mCriteria

                myReportdoc.RegData(mDs)
                If mChkprintdata = "P" Then
                    myReportdoc.Show()  'แสดง report
                Else
                    myReportdoc.Design() 'แสดงหน้า design
                End If

                myConn.Close()

            End If
            ' Profit report: joins each bill to its Jobperson rows where Jobbillhead.Jobno equals
            ' Jobperson.Docno, and sums Labor plus Commition into Laborcost. Grouping by every
            ' selected header column gives one row per bill; for example, person rows of 100+20
            ' and 50+0 give a Laborcost of 170. The join is written in the Where clause, so bills
            ' with no Jobperson rows are left out. A Null Labor or Commition makes that row's sum
            ' Null, and Sum skips it.
            If RadioButton7.Checked = True Then
                mReportPath = myReportPath & "\Rep_jobbillbyprofit.mrt"

                mCriteria = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text

                mSql = "Select Jobbillhead.Days,Jobbillhead.Docno,Jobbillhead.Servicetaxdoc,Jobbillhead.Jobno, "
                mSql &= "Jobbillhead.Arcode,Jobbillhead.Arname,Jobbillhead.Saletype,Jobbillhead.Totalall,Jobbillhead.Totalcost, "
                mSql &= "Sum(Jobperson.Labor+Jobperson.Commition) As Laborcost "
                mSql &= "From Jobbillhead, Jobperson "
                mSql &= "Where Jobbillhead.Jobno = Jobperson.Docno And "
                mSql &= "Jobbillhead.Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                mSql &= "And Jobbillhead.Salestatus <> '3' "
                mSql &= "Group By Jobbillhead.Days,Jobbillhead.Docno,Jobbillhead.Servicetaxdoc,Jobbillhead.Jobno,"
                mSql &= "Jobbillhead.Arcode, Jobbillhead.Arname, Jobbillhead.Saletype, Jobbillhead.Totalall, Jobbillhead.Totalcost "
                ' Sorted by Days first and then Docno, unlike the other modes, which sort by Docno
                ' only.
                mSql &= "Order By Jobbillhead.Days,Jobbillhead.Docno"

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

                mDs = New DataSet
                myAdapter.Fill(mDs, "Jobbillhead")

                mDt = mDs.Tables("Jobbillhead")
                'Call Report 
                If (mChkprintdata = "P") Then
                    If (mDt.Rows.Count = 0) Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportdoc.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportdoc.Load(mReportPath)
                myReportdoc.Compile()


                myReportdoc("Companyname") = myCompanyName
                myReportdoc("Printname") = myUserName
                myReportdoc("ShowCondition") = mCriteria

                myReportdoc.RegData(mDs)
                If mChkprintdata = "P" Then
                    myReportdoc.Show()  'แสดง report
                Else
                    myReportdoc.Design() 'แสดงหน้า design
                End If

                myConn.Close()

            End If


            ' The complement of the other modes: only rows whose Salestatus is '3', within the
            ' date range.
            If RadioButton8.Checked = True Then
                mReportPath = myReportPath & "\Rep_jobbillbycancel.mrt"
                mCriteria = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text


                mSql = "Select * From Jobbillhead "
                mSql &= "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                mSql &= "And Salestatus = '3' "
                mSql &= "Order By Docno"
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

                mDs = New DataSet
                myAdapter.Fill(mDs, "Jobbillhead")

                mDt = mDs.Tables("Jobbillhead")
                'Call Report 
                If (mChkprintdata = "P") Then
                    If (mDt.Rows.Count = 0) Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportdoc.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportdoc.Load(mReportPath)
                myReportdoc.Compile()

                myReportdoc("Companyname") = myCompanyName
                myReportdoc("Printname") = myUserName
                myReportdoc("ShowCondition") = mCriteria

                myReportdoc.RegData(mDs)
                If mChkprintdata = "P" Then
                    myReportdoc.Show()  'แสดง report
                Else
                    myReportdoc.Design() 'แสดงหน้า design
                End If

                myConn.Close()

            End If


        Catch ex As Exception
            ' Any failure, from opening the connection to loading or compiling the layout, shows
            ' mErrorMsg with the exception text. Finally then restores the cursor and closes the
            ' connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally

            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the lookup form for the current mode (customer, product or brand) as a modal child of
    ''' this form, and reads the chosen code from the shared myFormParameterStrA. The code box
    ''' changes only when that value is not blank. In the other modes the button is hidden, so none
    ''' of the three branches applies.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        '  ถ้าเลือก RadioButton2 หรือลูกค้าให้เปิดฟอร์ม Frm_seekarcode ขึ้นมา
        If RadioButton2.Checked = True Then
            Dim aFrm As New Frm_seekarcode
            aFrm.Location = New Point(129, 101)
            aFrm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If

        '  ถ้าเลือก RadioButton3 หรือ ผลิตภัณฑ์ ให้เปิดฟอร์ม Frm_seekpdcode ขึ้นมา
        If RadioButton3.Checked = True Then
            Dim aFrm As New Frm_seekpdcode
            aFrm.Location = New Point(129, 101)
            aFrm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If

        If RadioButton4.Checked = True Then
            Dim aFrm As New Frm_seekbrandcode
            aFrm.Location = New Point(129, 101)
            aFrm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the customer range has an end code, so only the customer lookup is offered here, and it
    ''' writes to TxtCode2.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        '  ถ้าเลือก RadioButton2 หรือลูกค้าให้เปิดฟอร์ม Frm_seekarcode ขึ้นมา
        If RadioButton2.Checked = True Then
            Dim aFrm As New Frm_seekarcode
            aFrm.Location = New Point(129, 101)
            aFrm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode2.Text = myFormParameterStrA
            End If
        End If
    End Sub

    ''' <summary>
    ''' By-day mode shows only the two dates. Like every mode handler, it empties both code boxes
    ''' and resets both combos to their first item, so a filter entered in one mode never carries
    ''' into another mode's report.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbTaxtype.Visible = False
        LbSaletype.Visible = False
        LbPdcode.Visible = False
        LbBrandcode.Visible = False

        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        ComboSaletype.Visible = False
        ComboSaletype.SelectedIndex = 0

        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Customer-range mode shows the begin and end code boxes, their labels and both lookup
    ''' buttons.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = True
        LbEndcode.Visible = True
        LbTaxtype.Visible = False
        LbSaletype.Visible = False
        LbPdcode.Visible = False
        LbBrandcode.Visible = False

        TxtCode1.Visible = True
        TxtCode2.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        ComboSaletype.Visible = False
        ComboSaletype.SelectedIndex = 0

        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Product mode shows the first code box, its lookup button and the product label, while the
    ''' end code box stays hidden.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbTaxtype.Visible = False
        LbSaletype.Visible = False
        LbPdcode.Visible = True
        LbBrandcode.Visible = False

        TxtCode1.Visible = True
        TxtCode2.Visible = False
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Text = ""

        ComboSaletype.Visible = False
        ComboSaletype.SelectedIndex = 0

        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Brand mode uses the same single code box and lookup button as product mode, with the brand
    ''' label instead.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbTaxtype.Visible = False
        LbSaletype.Visible = False
        LbPdcode.Visible = False
        LbBrandcode.Visible = True

        TxtCode1.Visible = True
        TxtCode2.Visible = False
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Text = ""

        ComboSaletype.Visible = False
        ComboSaletype.SelectedIndex = 0

        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Tax-type mode hides the code boxes and shows only the tax-type combo, starting at its first
    ''' item.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbTaxtype.Visible = True
        LbSaletype.Visible = False
        LbPdcode.Visible = False
        LbBrandcode.Visible = False

        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        ComboSaletype.Visible = False
        ComboSaletype.SelectedIndex = 0

        ComboTaxtype.Visible = True
        ComboTaxtype.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Sale-type mode hides the code boxes and shows only the sale-type combo, starting at its
    ''' first item.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbTaxtype.Visible = False
        LbSaletype.Visible = True
        LbPdcode.Visible = False
        LbBrandcode.Visible = False

        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        ComboSaletype.Visible = True
        ComboSaletype.SelectedIndex = 0

        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' The profit report needs only the date range, so this mode uses the same layout as by-day.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbTaxtype.Visible = False
        LbSaletype.Visible = False
        LbPdcode.Visible = False
        LbBrandcode.Visible = False

        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        ComboSaletype.Visible = False
        ComboSaletype.SelectedIndex = 0

        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' The status '3' report also needs only the date range, so this mode uses the by-day layout as
    ''' well.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbTaxtype.Visible = False
        LbSaletype.Visible = False
        LbPdcode.Visible = False
        LbBrandcode.Visible = False

        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        ComboSaletype.Visible = False
        ComboSaletype.SelectedIndex = 0

        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
    End Sub
End Class
