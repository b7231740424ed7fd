' Lets the user pick one of five filters over Recvhead rows (or View_recv rows) within a date
' range, loads the matching rows into a DataSet and hands them to a Stimulsoft report file, either
' to preview it or to open it in the designer. On load the form applies its language file, reads
' the user's Permission row to disable printing or designing, then resets the filter controls. The
' radio-button click handlers only switch which input controls are visible; PrintData does all the
' data work. For the first three filters PrintData calls ShowAptel once per row, and ShowAptel
' replaces the shared myConn and myCmd with new objects of its own. The provider classes are
' chosen from myDatabasetype each time a connection is created.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Public Class Frm_reprecv
    ''' <summary>
    ''' Permission flags start at "Y", so every action is allowed unless CleckPermission finds a
    ''' Permission row that says "N". PrintData compares them against "N" only, so any other value
    ''' also counts as allowed.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Set in Load to the caption as it stands after SetLanguage has run, so it holds the
    ''' translated title.
    ''' </summary>
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False

    ''' <summary>
    ''' Default message texts. SetLanguage overwrites each one when the language file has a MSG line
    ''' with the matching key (ERR, WAN1, WAN2, NFD, DUP).
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab
    ''' keystrokes. This lets the user step through the filter fields from the keyboard. The
    ''' function keys repeat the toolbar actions.
    ''' </summary>
    Private Sub Frm_reprecv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        ' F4 to F6 run the same routines as the Clear, Print and Design toolbar buttons. F5 and F6
        ' still go through the permission check in PrintData.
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
            ' The current caption is passed through SwitchMode and the result becomes the new
            ' caption.
            Me.Text = SwitchMode(Me.Text)
        End If

        If e.Control = True And e.KeyCode = Keys.L Then
            ' The form name is handed to Frm_language through the shared myFormParameterStrA,
            ' because the dialog takes no arguments. The dialog is not offered when myVersion is
            ' "SS".
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frmA As New Frm_language
                frmA.Location = New Point(129, 101)
                frmA.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_reprecv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab. Marking the carriage-return character as
        ' handled stops it from also reaching the focused control.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub Frm_reprecv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The language file has to be created before SetLanguage tries to read it. mFormtext is
        ' captured only after translation, and ClearText runs last so the form opens in the by-day
        ' layout.
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub


    ''' <summary>
    ''' Applies the per-form language file line by line. The first comma-separated field is a type
    ''' tag that decides which helper receives the whole split line. For MSG lines, the second field
    ''' picks which message variable is replaced.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mStr As String
        Dim mType As String
        Dim mTextArr() As String
        Dim mLangfile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' With no language file, the form keeps its designer texts and its designer combo items.
        If Not System.IO.File.Exists(mLangfile) Then Exit Sub
        Using mReader As System.IO.StreamReader = System.IO.File.OpenText(mLangfile)
            mStr = mReader.ReadLine
            ' Both combo lists are emptied before any CMB line is read. CMB lines go to
            ' ShowLangCombo, and RadioButton2 and RadioButton3 later set SelectedIndex to 0, which
            ' throws if a list is left empty.
            Me.ComboBuytype.Items.Clear()
            Me.ComboTaxtype.Items.Clear()
            Do While Not mStr Is Nothing
                ' A line without commas yields a one-element array. Only MSG lines read the second
                ' element, so a MSG line needs at least two fields.
                mTextArr = Split(mStr, ",")
                mType = Trim(mTextArr(0))
                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mTextArr)
                End If
                If mType = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mTextArr)
                End If
                If mType = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mTextArr)
                End If
                If mType = "FRM" Then
                    Call ShowLangForm(Me, mTextArr)
                End If
                If mType = "TST" Or mType = "TSP" Then
                    Call ShowLangToolStrip(Me, mTextArr)
                End If
                If mType = "MSG" Then
                    If mTextArr(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mTextArr(1), mTextArr)
                    End If
                    If mTextArr(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mTextArr(1), mTextArr)
                    End If
                    If mTextArr(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mTextArr(1), mTextArr)
                    End If
                    If mTextArr(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mTextArr(1), mTextArr)
                    End If
                    If mTextArr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mTextArr(1), mTextArr)
                    End If
                End If
                mStr = mReader.ReadLine
                ' Trim of Nothing gives an empty string, so this test ends the loop both at end of
                ' file and at the first blank line. Any entries after a blank line are ignored.
                If Trim(mStr).Length = 0 Then Exit Do
            Loop
            mReader.Close()
        End Using
    End Sub


    ''' <summary>
    ''' Loads the current user's Canopen, Canprint and Candesign flags for this form from the
    ''' Permission table. Print and Design buttons are disabled when their flag is "N".
    ''' </summary>
    Private Sub CleckPermission()
        ' A new provider-specific connection and command are created on each call. The shared
        ' command therefore starts with no parameters before the two AddWithValue calls.
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim cmdString As String = ""
        Dim chkFormname As String
        chkFormname = Me.Name
        Try
            With myConn
                If myConn.State = ConnectionState.Open Then
                    myConn.Close()
                End If
                myConn.ConnectionString = myStrConn
                myConn.Open()
            End With


            cmdString = "Select * From Permission Where Usercode=@Usercode "
            cmdString = cmdString & "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = cmdString
                .Connection = myConn
                ' A missing user code is sent as an empty string, so the query simply finds no row
                ' rather than sending a null parameter.
                .Parameters.AddWithValue("@Usercode", If(myUserCode, ""))
                .Parameters.AddWithValue("@Formname", chkFormname)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used. With no row, HasRows is False and the three
            ' flags keep their "Y" defaults.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The values are upper-cased, so "n" stored in the table also counts as denied.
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
            ' This close runs whether or not a row was found. Any failure shows mErrorMsg followed
            ' by the exception text and leaves the flags unchanged.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to the by-day state: only the two date fields and their labels are visible,
    ''' and both dates are set to today. Setting Checked from code does not raise RadioButton1's
    ''' Click event, so the same visibility settings are repeated here.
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

        ' Both ends of the range default to the same day, so the first report covers today only.
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub


    '--------------------------พิมพ์รายงาน---------------------------
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' Runs one report. "P" previews it with Show, and any other value opens it in the designer.
    ''' Which radio button is checked decides the report file, the SQL and the ShowCondition text.
    ''' The matching permission flag is checked first and the routine quietly exits when it is "N".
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

        ' Only the connection is recreated here. Each branch builds its own data adapter and
        ' command around it.
        Select Case myDatabasetype
            Case DatabaseType.Access : myConn = New OleDb.OleDbConnection
            Case DatabaseType.SqlServer : myConn = New SqlClient.SqlConnection
            Case DatabaseType.MySql : myConn = New MySqlConnection
        End Select

        ' One report object per call. It is loaded, compiled and given its variables only after
        ' the data has been read.
        Dim stireport As New Stimulsoft.Report.StiReport
        Dim mysql As String = ""
        Dim myreportfile As String
        Dim ds As DataSet
        Dim i As Integer
        Dim dr As DataRow
        Dim myAptel As String
        Dim myApcode As String
        Dim k As Integer
        Dim myAptel2 As String
        Dim myApcode2 As String
        Dim l As Integer
        Dim myAptel3 As String
        Dim myApcode3 As String


        Try
            ' Exit Sub inside the Try still runs Finally, so the wait cursor is always reset and
            ' myConn closed, even on the not-found exits.
            Cursor.Current = Cursors.WaitCursor


            With myConn
                If myConn.State = ConnectionState.Open Then
                    myConn.Close()
                End If
                myConn.ConnectionString = myStrConn
                myConn.Open()
            End With

            '----------------Report by Day---------------
            If RadioButton1.Checked = True Then
                ' By-day mode: every Recvhead row whose Days lies in the inclusive range, ordered
                ' by Days then Docno. The range ends come from SeekDate and are joined straight
                ' into the SQL text.
                myreportfile = myReportPath & "\Rep_recvbyday.mrt"
                mysql = "Select * From Recvhead "
                mysql = mysql & " Where Days Between " & SeekDate(Me.TxtBeginday.DateTime) & "And " & SeekDate(Me.TxtEndday.DateTime) & " "
                mysql = mysql & "Order By Days,Docno"
                Select Case myDatabasetype
                    Case DatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mysql, myConn)
                    Case DatabaseType.SqlServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mysql, myConn)
                    Case DatabaseType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mysql, myConn)
                End Select
                ds = New DataSet
                myAdapter.Fill(ds, "Recvhead")
                ' The empty-result warning applies only to preview. Design mode opens the designer
                ' even with no rows, so a layout can be edited without data.
                If mChkprintdata = "P" Then
                    If ds.Tables("Recvhead").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' The connection is closed here, before the loop, because ShowAptel replaces the
                ' shared myConn with a new connection for every row.
                myConn.Close()
                myAptel = ""
                'หาเบอร์โทรศัพท์--------------------------
                For i = 0 To ds.Tables("Recvhead").Rows.Count - 1
                    ' Each row's Apcode is looked up separately, so N rows cost N queries against
                    ' Apphone.
                    dr = ds.Tables("Recvhead").Rows(i)
                    myApcode = dr("Apcode")
                    myAptel = ShowAptel(myApcode)

                    dr = ds.Tables("Recvhead").Rows(i)
                    dr.BeginEdit()
                    ' Recvhead must return a column named Aptel, because the DataTable is built
                    ' from the Select * result. A missing column throws here, and the Catch
                    ' reports it.
                    dr("Aptel") = myAptel
                    dr.EndEdit()
                Next
                '------------------------------------------
                stireport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                ' Variables can be assigned only after Compile. Companyname, Printname and
                ' ShowCondition must exist as variables in the .mrt file.
                stireport.Load(myreportfile)
                stireport.Compile()
                stireport("Companyname") = myCompanyName
                stireport("Printname") = myUserName
                ' ShowCondition repeats the date captions and the typed dates, so the printout
                ' shows the range that was used, for example "Label1: 01/05 Label2: 31/05".
                stireport("ShowCondition") = Me.Label1.Text & ": " & Me.TxtBeginday.Text & " " & Me.Label2.Text & ": " & Me.TxtEndday.Text & ""
                ' The DataSet is registered with its table named "Recvhead", the name passed to
                ' Fill, for the report file's data source to refer to.
                stireport.RegData(ds)
                If mChkprintdata = "P" Then
                    stireport.Show()
                Else
                    stireport.Design()
                End If
            End If '----------------End Report by Day---------------


            '----------------Report by Buy---------------
            If RadioButton2.Checked = True Then
                ' Buy-type mode: the same date filter plus Buytype equal to the first character of
                ' the combo text. For example, an item "C cash" filters on 'C', so each combo item
                ' must begin with its one-character code.
                myreportfile = myReportPath & "\Rep_recvbybuytype.mrt"
                mysql = "Select *" & "From Recvhead "
                mysql = mysql & " Where Buytype ='" & Mid(ComboBuytype.Text, 1, 1) & "' "
                mysql = mysql & "And Days Between " & SeekDate(Me.TxtBeginday.DateTime) & "And " & SeekDate(Me.TxtEndday.DateTime) & " "
                mysql = mysql & "Order By Days,Docno"
                Select Case myDatabasetype
                    Case DatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mysql, myConn)
                    Case DatabaseType.SqlServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mysql, myConn)
                    Case DatabaseType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mysql, myConn)
                End Select
                ds = New DataSet
                myAdapter.Fill(ds, "Recvhead")
                ' Same preview-only empty check and per-row phone lookup as the by-day branch.
                ' Only the filter and the report file differ.
                If mChkprintdata = "P" Then
                    If ds.Tables("Recvhead").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If


                myConn.Close()
                myAptel2 = ""
                'หาเบอร์โทรศัพท์--------------------------
                For k = 0 To ds.Tables("Recvhead").Rows.Count - 1
                    dr = ds.Tables("Recvhead").Rows(k)
                    myApcode2 = dr("Apcode")
                    myAptel2 = ShowAptel(myApcode2)

                    dr = ds.Tables("Recvhead").Rows(k)
                    dr.BeginEdit()
                    dr("Aptel") = myAptel2
                    dr.EndEdit()
                Next
                '------------------------------------------
                stireport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                stireport.Load(myreportfile)
                stireport.Compile()
                stireport("Companyname") = myCompanyName
                stireport("Printname") = myUserName
                ' Label3, the buy-type caption, and the whole combo text are added to the
                ' condition line.
                stireport("ShowCondition") = Me.Label1.Text & ": " & Me.TxtBeginday.Text & " " & Me.Label2.Text & ": " & Me.TxtEndday.Text & " " & Me.Label3.Text & ": " & Me.ComboBuytype.Text
                stireport.RegData(ds)
                If mChkprintdata = "P" Then
                    stireport.Show()
                Else
                    stireport.Design()
                End If
            End If '----------------en buytype---------------

            '----------------Report by tax---------------
            If RadioButton3.Checked = True Then
                ' Tax-type mode: the same pattern as buy type, using the first character of
                ' ComboTaxtype against the Taxtype column.
                myreportfile = myReportPath & "\Rep_recvbytaxtype.mrt"
                mysql = "Select *" & "From Recvhead "
                mysql = mysql & " Where Taxtype ='" & Mid(ComboTaxtype.Text, 1, 1) & "' "
                mysql = mysql & "And Days Between " & SeekDate(Me.TxtBeginday.DateTime) & "And " & SeekDate(Me.TxtEndday.DateTime) & " "
                mysql = mysql & "Order By Days,Docno"
                Select Case myDatabasetype
                    Case DatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mysql, myConn)
                    Case DatabaseType.SqlServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mysql, myConn)
                    Case DatabaseType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mysql, myConn)
                End Select
                ds = New DataSet
                myAdapter.Fill(ds, "Recvhead")
                If mChkprintdata = "P" Then
                    If ds.Tables("Recvhead").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If


                myConn.Close()
                myAptel3 = ""
                'หาเบอร์โทรศัพท์--------------------------
                For l = 0 To ds.Tables("Recvhead").Rows.Count - 1
                    dr = ds.Tables("Recvhead").Rows(l)
                    myApcode3 = dr("Apcode")
                    myAptel3 = ShowAptel(myApcode3)

                    dr = ds.Tables("Recvhead").Rows(l)
                    dr.BeginEdit()
                    dr("Aptel") = myAptel3
                    dr.EndEdit()
                Next
                '------------------------------------------
                stireport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                stireport.Load(myreportfile)
                stireport.Compile()
                stireport("Companyname") = myCompanyName
                stireport("Printname") = myUserName
                ' Label4, the tax-type caption, and the tax combo text are added to the condition
                ' line.
                stireport("ShowCondition") = Me.Label1.Text & ": " & Me.TxtBeginday.Text & " " & Me.Label2.Text & ": " & Me.TxtEndday.Text & " " & Me.Label4.Text & ": " & Me.ComboTaxtype.Text
                stireport.RegData(ds)
                If mChkprintdata = "P" Then
                    stireport.Show()
                Else
                    stireport.Design()
                End If
            End If '----------------en tax---------------

            'พิมพ์ตามรหัสผู้จำหน่าย
            If RadioButton4.Checked = True Then
                ' Apcode mode: the same date range over Recvhead. When TxtCode1 is blank, the
                ' Apcode condition is left out and every Apcode in the range is reported.
                myreportfile = myReportPath & "\Rep_recvbyapcode.mrt"
                mysql = "Select *  From Recvhead "
                mysql = mysql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                ' The placeholder is added to the SQL only when a code is entered, and the same
                ' test below adds the parameter. The two tests must stay in step.
                If TxtCode1.Text <> "" Then
                    mysql = mysql & "And Apcode =@Apcode "
                End If
                mysql = mysql & "Order By Days,Docno"
                Select Case myDatabasetype
                    Case DatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mysql, myConn)
                    Case DatabaseType.SqlServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mysql, myConn)
                    Case DatabaseType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mysql, myConn)
                End Select
                If TxtCode1.Text <> "" Then
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Apcode", TxtCode1.Text)
                End If

                ds = New DataSet
                ' Unlike the first three modes, this branch does not call ShowAptel, so Aptel is
                ' whatever Recvhead itself returns.
                myAdapter.Fill(ds, "Recvhead")
                If mChkprintdata = "P" Then
                    If ds.Tables("Recvhead").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' This branch and the next leave myConn open until the close after the last
                ' branch, since no ShowAptel calls happen in between.
                stireport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                stireport.Load(myreportfile)
                stireport.Compile()
                stireport("Companyname") = myCompanyName
                stireport("Printname") = myUserName
                stireport("ShowCondition") = Me.Label1.Text & ": " & Me.TxtBeginday.Text & " " & Me.Label2.Text & ": " & Me.TxtEndday.Text & " " & Me.Label5.Text & ": " & Me.TxtCode1.Text
                stireport.RegData(ds)
                If mChkprintdata = "P" Then
                    stireport.Show()
                Else
                    stireport.Design()
                End If
            End If

            'พิมพ์ตามรหัสสินค้า
            If RadioButton5.Checked = True Then
                ' Stcode mode reads the View_recv view instead of Recvhead. The table is also
                ' registered under that name, so this report file refers to View_recv rather than
                ' Recvhead.
                myreportfile = myReportPath & "\Rep_recvbystcode.mrt"
                mysql = "Select *  From View_recv "
                mysql = mysql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                ' A blank TxtCode1 again means no Stcode filter, only the date range.
                If TxtCode1.Text <> "" Then
                    mysql = mysql & "And Stcode =@Stcode "
                End If
                mysql = mysql & "Order By Days,Docno"
                Select Case myDatabasetype
                    Case DatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mysql, myConn)
                    Case DatabaseType.SqlServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mysql, myConn)
                    Case DatabaseType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mysql, myConn)
                End Select
                If TxtCode1.Text <> "" Then
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", TxtCode1.Text)
                End If

                ds = New DataSet
                myAdapter.Fill(ds, "View_recv")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_recv").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                stireport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                stireport.Load(myreportfile)
                stireport.Compile()
                stireport("Companyname") = myCompanyName
                stireport("Printname") = myUserName
                stireport("ShowCondition") = Me.Label1.Text & ": " & Me.TxtBeginday.Text & " " & Me.Label2.Text & ": " & Me.TxtEndday.Text & " " & Me.Label6.Text & ": " & Me.TxtCode1.Text
                stireport.RegData(ds)
                If mChkprintdata = "P" Then
                    stireport.Show()
                Else
                    stireport.Design()
                End If
            End If

            ' Normal end of every branch. Finally closes myConn again, which is harmless on a
            ' closed connection.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Restores the cursor on every path, including the early exits and errors.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    '=====================================================================
    Public Function ShowAptel(ByVal ChkApcode As String) As String
        ' Returns up to four Apphone numbers for one Apcode as a single comma-separated string,
        ' each number followed by "-extension" when an extension is stored. It builds its own
        ' connection and command in the shared myConn and myCmd, so any connection a caller held
        ' there is replaced.
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mysql As String = ""
        Dim myapptel As String = ""
        Dim apptel As String = ""
        Dim i, j As Integer
        Try
            With myConn
                If myConn.State = ConnectionState.Open Then
                    myConn.Close()
                End If
                myConn.ConnectionString = myStrConn
                myConn.Open()
            End With
            ' A parameterised query, with Nothing sent as an empty string so that a missing code
            ' simply matches no rows.
            mysql = "Select * From Apphone Where Apcode=@Apcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Parameters.AddWithValue("@Apcode", If(ChkApcode, ""))
                mySqldr = .ExecuteReader
            End With
            ' j counts rows read. Rows after the fourth are still read but not added.
            j = 0
            i = 0
            Do While mySqldr.Read
                j = j + 1
                ' j runs 1, 2, 3, 4 for the kept rows, so at most four numbers are joined. Order
                ' follows whatever order Apphone returns.
                If j < 5 Then
                    ' Every number is prefixed with a comma, so the built string always starts
                    ' with one. Mid below drops it.
                    myapptel = myapptel & "," + mySqldr.Item("Apphoneno")
                    ' Only a non-empty extension is appended. For example, rows "021" with
                    ' extension "12" and "089" with no extension build ",021-12,089".
                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                        myapptel = myapptel & "-" & mySqldr.Item("Apphoneext")
                    End If
                End If
            Loop
            mySqldr.Close()
            myConn.Close()
            If myapptel.Length > 0 Then
                ' Mid from position 2 drops the leading comma, turning ",021-12,089" into
                ' "021-12,089". With no rows, apptel stays empty.
                apptel = Mid(myapptel, 2, myapptel.Length)
            End If
        Catch ex As Exception
            ' On any failure the message is shown and an empty string is returned, because apptel
            ' is assigned only after the loop completes.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        Return apptel
    End Function

    ''' <summary>
    ''' Opens the search dialog that matches the current mode. The chosen code comes back through
    ''' the shared myFormParameterStrA.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton4.Checked = True Then
            Dim frmA As New Frm_seekapcode
            frmA.Location = New Point(129, 101)
            frmA.ShowDialog(Me)
            ' Only a non-blank result is copied, so a blank result leaves the typed code
            ' unchanged.
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If

        ' Stcode mode uses the Stcode search dialog and fills the same TxtCode1 box.
        If RadioButton5.Checked = True Then
            Dim frmA As New Frm_seekstcode
            frmA.Location = New Point(129, 101)
            frmA.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If
    End Sub

    ''' <summary>
    ''' By-day layout: only the two date fields and their captions Label1 and Label2 are visible.
    ''' This matches what ClearText sets.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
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

    ''' <summary>
    ''' Buy-type layout: shows the buy-type combo and its caption, Label3, and hides the code box
    ''' and the search button.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False

        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboBuytype.Visible = True
        ' The first item is preselected so the filter character is never taken from empty text.
        ' The list needs at least one item, or this line throws.
        ComboBuytype.SelectedIndex = 0
        ComboTaxtype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        ' The code box is cleared on every mode change, so a code entered in Apcode or Stcode mode
        ' is not carried into another mode.
        TxtCode1.Text = ""
    End Sub

    ''' <summary>
    ''' Tax-type layout: shows the tax combo and its caption, Label4, in place of the buy-type
    ''' controls.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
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
        ' As with the buy-type combo, a first item must exist for this preselection.
        ComboTaxtype.SelectedIndex = 0
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
    End Sub

    ''' <summary>
    ''' Apcode layout: shows the code box, the search button and caption Label5. The code box starts
    ''' empty, so the report covers all Apcodes until one is entered.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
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

    ''' <summary>
    ''' Stcode layout: the same code box and search button as Apcode mode, captioned by Label6. The
    ''' checked radio button decides which search dialog BtnSeek1 opens.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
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
