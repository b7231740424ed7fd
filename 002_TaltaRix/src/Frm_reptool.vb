''' <summary>
''' Builds and shows tool stock reports, or opens them in the report designer, for one of four
''' layouts chosen by radio buttons: by code, by item, by location and by serial number. Each can be
''' filtered by one tool code or by a code range. On load the form applies the language file, reads
''' the user's Permission row to set the print and design flags, and resets the inputs. PrintData
''' checks those flags, fills a DataSet through the shared myConn and myAdapter for the configured
''' database type, and hands it to a Stimulsoft report. For the by-item layout, ShowStremain turns
''' each row's quantity into mixed-unit text; it reuses the same shared connection and adapter
''' globals.
''' </summary>
Public Class Frm_reptool
    ''' <summary>
    ''' Permission flags hold "Y" or "N". They start at "Y" and keep that value when CleckPermission
    ''' finds no Permission row for this user and form.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Default message texts. SetLanguage replaces them with MSG entries from the language file, so
    ''' these apply only when no file or matching entry exists.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    '----------------------------------------
    '-- Shortcut Keydown For Move ENTER TAB
    '----------------------------------------
    Private Sub Frm_reptool_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by simulating Tab, and Up moves it back with
        ' Shift+Tab. The function keys mirror the toolbar: F4 clears, F5 prints, F6 designs and F9
        ' closes.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
            '------------------------------------
            '---Short cut Keyboard----------------
            '------------------------------------
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' The title becomes whatever SwitchMode returns for the current title.
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The form name reaches the language dialog through the shared myFormParameterStrA.
            ' That global is also read by the seek buttons after their dialog closes.
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim myfrmLanguage As Frm_language = New Frm_language()
            myfrmLanguage.Location = New Point(129, 101)
            myfrmLanguage.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_reptool_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The Enter character is swallowed here, because KeyDown has already turned Enter into a
        ' Tab.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_reptool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Order matters. The language file is created or updated first, then its texts are
        ' applied, and only then is the translated title captured. Permissions are read before
        ' ClearText resets the inputs.
        CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        ' The file is named after the form. Each line is comma-separated, and its first field is a
        ' tag that selects which helper applies the rest of the line.
        Dim myfilename As String = Application.StartupPath & "\Language\" + Me.Name + ".ns"
        If Not System.IO.File.Exists(myfilename) Then Exit Sub
        Dim myReader As System.IO.StreamReader = System.IO.File.OpenText(myfilename)
        Try
            Dim mystrline As String
            Dim mystrsplit() As String
            Dim myfieldname As String
            mystrline = myReader.ReadLine()
            Do Until mystrline Is Nothing
                mystrsplit = Split(mystrline, ",")
                myfieldname = Trim(mystrsplit(0))
                ' Text-type tags for labels, buttons, checkboxes, group boxes and tabs all go to
                ' ShowLangText. Radio, combo, form-title and tool-strip tags each have their own
                ' helper.
                If myfieldname = "LAB" Or myfieldname = "BTN" Or myfieldname = "CHB" Or myfieldname = "TOT" _
                    Or myfieldname = "GRB" Or myfieldname = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mystrsplit)
                End If
                If myfieldname = "RBT" Then
                    ShowLangRadio(Me, TabControl, mystrsplit)
                End If
                If myfieldname = "CMB" Then
                    ShowLangCombo(Me, TabControl, mystrsplit)
                End If
                If myfieldname = "FRM" Then ShowLangForm(Me, mystrsplit)
                If myfieldname = "TST" Or myfieldname = "TSP" Then
                    ShowLangToolStrip(Me, mystrsplit)
                End If
                ' For MSG lines the second field is the message key. WAN1, WAN2, DUP, NFD and ERR
                ' each overwrite the matching message field; any other key is ignored.
                If myfieldname = "MSG" Then
                    If mystrsplit(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(mystrsplit(1), mystrsplit)
                    If mystrsplit(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(mystrsplit(1), mystrsplit)
                    If mystrsplit(1) = "DUP" Then mDupMsg = ShowLangMSG(mystrsplit(1), mystrsplit)
                    If mystrsplit(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mystrsplit(1), mystrsplit)
                    If mystrsplit(1) = "ERR" Then mErrorMsg = ShowLangMSG(mystrsplit(1), mystrsplit)
                End If
                mystrline = myReader.ReadLine()
                ' Reading stops at the first blank line as well as at end of file. VB's Trim of
                ' Nothing yields an empty string, so the end-of-file case also ends here.
                If Trim(mystrline).Length() = 0 Then Exit Do
            Loop
            myReader.Close()
        Finally
            ' Disposal sits in Finally so the file is released even when a malformed line throws.
            ' An example is an MSG line with no second field.
            If myReader IsNot Nothing Then DirectCast(myReader, IDisposable).Dispose()
        End Try
    End Sub

    Private Sub CleckPermission()
        ' A myDatabasetype of 0 selects OleDb, 1 selects SqlClient and 2 selects MySQL. Any other
        ' value leaves the existing global connection and command objects in place.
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
        Dim mySqlstr As String = ""
        Dim myFormname As String = Me.Name
        Try
            If myConn.State = System.Data.ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' Looks up this user's row for this form. The placeholders come from SqlParamName, so
            ' they are "?" under OleDb and named otherwise.
            mySqlstr = "Select * " & _
                         "From Permission " & _
                         "Where Usercode=" & SqlParamName("Usercode") & " "
            mySqlstr = mySqlstr & "And Formname=" & SqlParamName("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                ' Parameters are added in the same order as the placeholders appear. OleDb binds
                ' by position, so swapping these lines would mix up user and form.
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormname)
                mySqldr = .ExecuteReader()
            End With
            ' Read is called before HasRows is tested. With no matching row, nothing is assigned
            ' and the "Y" defaults stand.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Only the toolbar buttons are disabled here. The F5 and F6 keys bypass the
                ' toolbar, so PrintData tests the same flags again.
                If mCanprint = "N" Then   'Can't Print
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then   'Can't Design
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then  'Can't Open
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure, such as a bad connection string or missing columns, is reported with
            ' the error prefix. The permission flags stay at whatever had been set before the
            ' failure.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Restores the startup state: all range inputs visible, both codes empty, and the by-code
    ''' layout selected and focused.
    ''' </summary>
    Private Sub ClearText()
        Label1.Visible = True
        Label2.Visible = True
        TxtCode1.Visible = True
        TxtCode2.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        TxtCode1.Text = ""
        TxtCode2.Text = ""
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
    ''' The argument "P" opens a preview of the report. Any other value, in practice "D", opens the
    ''' designer. Each mode is blocked when its permission flag is "N".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' A new connection object of the configured provider replaces the global one on every run.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim myDataSet As DataSet
        Dim myReportname As String
        Dim myShowCondition As String
        Dim myInvorecord As DataRow
        Dim myReport As New Stimulsoft.Report.StiReport    'Create StiReport object
        Dim mySQLStr As String = ""
        Dim myToolcode As String
        Dim myToolquan As String
        Dim myNewStqty As String

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Each radio button has its own If block. Since they share one group, only one block
            ' runs per call.
            If RadioButton1.Checked = True Then       '-----------------------TOOL BY CODE
                myReportname = myReportPath + "\Rep_toolbycode.mrt"
                ' The condition line passed to the report is built from the label captions and the
                ' raw code texts, so empty codes appear as blanks.
                myShowCondition = Label1.Text & ": " & TxtCode1.Text & "  " & Label2.Text & ": " & TxtCode2.Text
                mySQLStr = "Select * From Toolcodemain "
                mySQLStr = mySQLStr + "Where  Cuttype='Y' "
                ' The filter is chosen by which boxes are filled. Codes A and B give Toolcode
                ' Between A And B. Only the second box filled gives Toolcode equal to the second
                ' code, and only the first box filled gives equality with the first. With both
                ' empty there is no code filter, and every row with Cuttype Y is selected.
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mySQLStr = mySQLStr + "And Toolcode Between " & SqlParamName("Code1") & " And " & SqlParamName("Code2") & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mySQLStr = mySQLStr + "And Toolcode =" & SqlParamName("Code2") & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mySQLStr = mySQLStr + "And Toolcode =" & SqlParamName("Code1") & " "
                End If
                mySQLStr = mySQLStr + "Order By Toolcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQLStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQLStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQLStr, myConn)
                End Select
                ' Adds only the parameters for the filled boxes, in Code1-then-Code2 order, so
                ' they always match the placeholders chosen above.
                AddCodeParams(myAdapter.SelectCommand)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, "Toolcodemain")
                '---------------------------------------------------

                If mChkprintdata = "P" Then      'In Case Print
                    ' The empty-result check applies only to printing. The designer still opens
                    ' with an empty dataset so the layout can be edited.
                    If myDataSet.Tables("Toolcodemain").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                ' The report file is loaded and compiled before its variables are set. The
                ' company, user and condition values are then assigned and the dataset is
                ' registered.
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myReportname)          '-----------------------Set Report Name
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = myShowCondition
                myReport.RegData(myDataSet)       '-----------------------Set Report DataSet
                If mChkprintdata = "P" Then   '-----------------------Set DataSourt To Report File
                    myReport.Show()
                Else
                    myReport.Design()
                End If
                '---------------------------------------------------
            End If
            '---------------------------------------------------
            If RadioButton2.Checked = True Then       '-----------------------TOOL BY ITEM
                myReportname = myReportPath + "\Rep_toolbyitem.mrt"
                myShowCondition = Label1.Text & ": " & TxtCode1.Text & "  " & Label2.Text & ": " & TxtCode2.Text
                ' Tooldes is selected a second time as Toolremain only to create a text column.
                ' The loop below overwrites it with the formatted remaining quantity.
                mySQLStr = "Select Toolcode ,Tooldes ,Brandcode ,Toolcolor ,Toolmodel ,Toolclass ,Toolsize ,Toolsntype,"
                mySQLStr = mySQLStr + " Locationmain ,Toolcount ,Toolquan,Tooldes As Toolremain  From Toolcodemain "
                mySQLStr = mySQLStr + "Where  Cuttype='Y' "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mySQLStr = mySQLStr + "And Toolcode Between " & SqlParamName("Code1") & " And " & SqlParamName("Code2") & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mySQLStr = mySQLStr + "And Toolcode =" & SqlParamName("Code2") & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mySQLStr = mySQLStr + "And Toolcode =" & SqlParamName("Code1") & " "
                End If
                mySQLStr = mySQLStr + " Order By Toolcode"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQLStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQLStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQLStr, myConn)
                End Select
                AddCodeParams(myAdapter.SelectCommand)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, "Toolcodemain")
                If mChkprintdata = "P" Then      'In Case Print
                    If myDataSet.Tables("Toolcodemain").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                ' The connection is closed before the loop because each ShowStremain call replaces
                ' the global myConn and myAdapter with its own objects.
                myConn.Close()
                ' For each row, the Toolquan value is converted by ShowStremain into mixed-unit
                ' text and written into Toolremain. A result of "" leaves the column empty.
                For intI As Integer = 0 To myDataSet.Tables("Toolcodemain").Rows.Count - 1
                    myInvorecord = myDataSet.Tables("Toolcodemain").Rows(intI)
                    myToolcode = CStr(myInvorecord("Toolcode"))
                    myToolquan = CStr(myInvorecord("Toolquan"))
                    ' Toolquan is passed as a string into a Decimal parameter, so VB converts it
                    ' implicitly. A non-numeric value throws and goes to the outer Catch.
                    myNewStqty = ShowStremain(myToolcode, myToolquan)
                    With myDataSet.Tables("Toolcodemain").Rows(intI)
                        .BeginEdit()
                        .Item("Toolremain") = myNewStqty
                        .EndEdit()
                    End With
                Next
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myReportname)          '-----------------------Set Report Name
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = myShowCondition
                myReport.RegData(myDataSet)       '-----------------------Set Report DataSet
                If mChkprintdata = "P" Then   '-----------------------Set DataSourt To Report File
                    myReport.Show()
                Else
                    myReport.Design()
                End If
                '---------------------------------------------------
            End If
            '-------------------------------------------------
            If RadioButton3.Checked = True Then       '-----------------------TOOL BY LOCATION
                myReportname = myReportPath + "\Rep_toolbylocation.mrt"
                myShowCondition = Label1.Text & ": " & TxtCode1.Text & "  " & Label2.Text & ": " & TxtCode2.Text
                ' The location layout reads from View_toollocation. Its table name must match the
                ' one used in the Fill and empty-check lines.
                mySQLStr = "Select  *  From View_toollocation "
                mySQLStr = mySQLStr + "Where  Cuttype='Y' "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mySQLStr = mySQLStr + "And Toolcode Between " & SqlParamName("Code1") & " And " & SqlParamName("Code2") & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mySQLStr = mySQLStr + "And Toolcode =" & SqlParamName("Code2") & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mySQLStr = mySQLStr + "And Toolcode =" & SqlParamName("Code1") & " "
                End If
                mySQLStr = mySQLStr + "Order By Toolcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQLStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQLStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQLStr, myConn)
                End Select
                AddCodeParams(myAdapter.SelectCommand)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, "View_toollocation")
                If mChkprintdata = "P" Then      'In Case Print
                    If myDataSet.Tables("View_toollocation").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myReportname)          '-----------------------Set Report Name
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = myShowCondition
                myReport.RegData(myDataSet)       '-----------------------Set Report DataSet
                If mChkprintdata = "P" Then   '-----------------------Set DataSourt To Report File
                    myReport.Show()
                Else
                    myReport.Design()
                End If
                '---------------------------------------------------
            End If
            If RadioButton4.Checked = True Then       '-----------------------TOOL BY SNNO
                myReportname = myReportPath + "\Rep_toolbysn.mrt"
                myShowCondition = Label1.Text & ": " & TxtCode1.Text & "  " & Label2.Text & ": " & TxtCode2.Text
                ' The serial-number layout adds two more conditions: Toolsntype must be Y and
                ' SNstatus must be Y. The code filter follows these.
                mySQLStr = "Select *  From View_toolsn "
                mySQLStr = mySQLStr + " Where  Cuttype='Y' "
                mySQLStr = mySQLStr + " And  Toolsntype='Y' "
                mySQLStr = mySQLStr + " And  SNstatus='Y' "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mySQLStr = mySQLStr + "And Toolcode Between " & SqlParamName("Code1") & " And " & SqlParamName("Code2") & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mySQLStr = mySQLStr + "And Toolcode =" & SqlParamName("Code2") & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mySQLStr = mySQLStr + "And Toolcode =" & SqlParamName("Code1") & " "
                End If
                mySQLStr = mySQLStr + "Order By Toolcode"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQLStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQLStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQLStr, myConn)
                End Select
                AddCodeParams(myAdapter.SelectCommand)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, "View_toolsn")
                If mChkprintdata = "P" Then      'In Case Print
                    If myDataSet.Tables("View_toolsn").Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myReportname)          '-----------------------Set Report Name
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = myShowCondition
                myReport.RegData(myDataSet)       '-----------------------Set Report DataSet
                If mChkprintdata = "P" Then   '-----------------------Set DataSourt To Report File
                    myReport.Show()
                Else
                    myReport.Design()
                End If
                '---------------------------------------------------
            End If
            ' The connection is closed again in Finally, which covers the early Exit Sub paths and
            ' exceptions. Finally also resets the wait cursor.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Splits a quantity across a tool's counting units from Toolcodecount, largest Toolcut first,
    ''' and returns text such as "2 BOX 1 PCS". The result is "" when an error occurs.
    ''' </summary>
    Public Function ShowStremain(ByVal ChkToolcode As String, ByVal ChkStquan As Decimal) As String
        Dim mySQLStr As String = ""
        Dim mystqty As String = ""
        Dim mystremain As String = ""
        Dim myremain As Decimal = ChkStquan
        Dim myStcut As Decimal = 0D
        Dim myStdiv As Decimal = 0D
        Dim myStremainDatasetGrid As DataSet
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mySignremain As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Sorting Toolcut in descending order makes the loop take the largest unit first.
            ' Grouping removes duplicate unit rows.
            mySQLStr = "Select Usecount,Toolcut From Toolcodecount Where Toolcode=" & SqlParamName("Toolcode") & " "
            mySQLStr = mySQLStr & " Group by Usecount,Toolcut "
            mySQLStr = mySQLStr & " Order by Toolcut DESC "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQLStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQLStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQLStr, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Toolcode", ChkToolcode)
            myStremainDatasetGrid = New DataSet
            myAdapter.Fill(myStremainDatasetGrid, "Toolcodecount")
            ' The sign is kept separately because the Mod step works on the absolute value.
            If myremain < 0 Then mySignremain = "-" Else mySignremain = ""
            ' A worked example with a quantity of 25 and rows (12, BOX) and (1, PCS). At row 0, 25
            ' Mod 12 gives 1, so the count is Truncate(25/12) = 2 and 1 remains. At row 1, 1 Mod 1
            ' gives 0, so the count is 1/1 = 1 and the result is "2 BOX 1 PCS".
            If myStremainDatasetGrid.Tables("Toolcodecount").Rows.Count > 1 Then      '------------------ Toolcut >1
                For intI As Integer = 0 To myStremainDatasetGrid.Tables("Toolcodecount").Rows.Count - 1
                    ' Math.Round of the absolute remaining quantity is taken modulo this row's
                    ' Toolcut. A non-zero result means the quantity does not divide evenly at this
                    ' unit.
                    myStdiv = Math.Round(Math.Abs(myremain)) Mod myStremainDatasetGrid.Tables("Toolcodecount").Rows(intI).Item("Toolcut")
                    If myStdiv > 0 Then
                        ' Division keeps the sign, so a quantity of -25 gives -2 at the first row.
                        ' The remainder carried forward is the positive Mod result.
                        myStcut = CDec(Math.Truncate(myremain / myStremainDatasetGrid.Tables("Toolcodecount").Rows(intI).Item("Toolcut")))
                        myremain = myStdiv
                    Else
                        ' An exact division is signed by prefixing the stored sign string. For
                        ' -25, the final row yields CDec("-1"), giving "-2 BOX -1 PCS".
                        myStcut = CDec(mySignremain & Math.Abs(myremain) / myStremainDatasetGrid.Tables("Toolcodecount").Rows(intI).Item("Toolcut"))
                        myremain = 0D
                    End If
                    ' The first row starts the text, and later rows append to it with a space. Any
                    ' unit whose count is zero is left out entirely.
                    If intI = 0 Then
                        If myStcut <> 0 Then
                            mystqty = myStcut & " " & myStremainDatasetGrid.Tables("Toolcodecount").Rows(intI).Item("Usecount")
                        Else
                            mystqty = ""
                        End If
                    Else
                        If myStcut <> 0 Then
                            mystqty = mystqty & " " & myStcut & " " & myStremainDatasetGrid.Tables("Toolcodecount").Rows(intI).Item("Usecount")
                        Else
                            mystqty = mystqty
                        End If
                    End If
                Next
            Else               '------------------------------------ Toolcut <=1
                ' With a single unit row, the whole quantity is written with that unit. With no
                ' rows, Rows(0) throws, the Catch shows the error and "" is returned.
                mystqty = myremain & " " & myStremainDatasetGrid.Tables("Toolcodecount").Rows(0).Item("Usecount")
            End If
            If mystqty.Length > 0 Then mystremain = mystqty
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        Return mystremain
    End Function

    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        ' The seek dialog hands its choice back through the shared myFormParameterStrA. A blank
        ' value leaves the text box unchanged.
        Dim myfrmSeek As Frm_seektoolcode = New Frm_seektoolcode()
        myfrmSeek.Location = New Point(129, 101)
        myfrmSeek.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length() > 0 Then
            TxtCode1.Text = myFormParameterStrA
        End If
    End Sub

    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        Dim myfrmSeek As Frm_seektoolcode = New Frm_seektoolcode()
        myfrmSeek.Location = New Point(129, 101)
        myfrmSeek.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length() > 0 Then
            TxtCode2.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' All four radio handlers show the same label, text box and seek button set, so every layout
    ''' accepts a code range.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Visible = True
        Label2.Visible = True
        TxtCode1.Visible = True
        TxtCode2.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Visible = True
        Label2.Visible = True
        TxtCode1.Visible = True
        TxtCode2.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Visible = True
        Label2.Visible = True
        TxtCode1.Visible = True
        TxtCode2.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label1.Visible = True
        Label2.Visible = True
        TxtCode1.Visible = True
        TxtCode2.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
    End Sub

    '-- Parameter placeholder: positional for OleDb, named for the others
    Private Function SqlParamName(ByVal myName As String) As String
        ' OleDb only binds by position, so the names given to AddWithValue are ignored there and
        ' the order in which parameters are added must match the SQL.
        If myDatabasetype = 0 Then Return "?"
        Return "@" & myName
    End Function

    Private Sub AddCodeParams(ByVal myCommand As Object)
        ' Code1 is added before Code2 to match the Between order. A parameter is added only when
        ' its box is filled, mirroring the placeholder cases in PrintData.
        If TxtCode1.Text <> "" Then myCommand.Parameters.AddWithValue("@Code1", TxtCode1.Text)
        If TxtCode2.Text <> "" Then myCommand.Parameters.AddWithValue("@Code2", TxtCode2.Text)
    End Sub
End Class
