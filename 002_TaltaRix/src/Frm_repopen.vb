Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
''' <summary>
''' Report screen for goods/parts issue documents (Openhead/Opendetail, read through View_open).
''' One of five radio buttons picks the report, and each report shows only its own filter
''' controls.
''' </summary>
Public Class Frm_repopen
    Dim mCanopen As String = "Y", mCanprint As String = "Y", mCandesign As String = "Y", mFormtext As String = ""
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    Private Sub Frm_repopen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim objFrmMLSetting As Frm_language
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then 'Clear text
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then  'Print
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then 'Design
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The form name goes to Frm_language through the shared myFormParameterStrA.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                objFrmMLSetting = New Frm_language
                objFrmMLSetting.Location = New Point(129, 101)
                objFrmMLSetting.ShowDialog()
            End If
        End If
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub Frm_repopen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab, so the carriage return is swallowed here.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub
    Private Sub Frm_repopen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        Dim mFilerun As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not IO.File.Exists(mFilerun) Then Exit Sub
        Using xMyFile As IO.StreamReader = IO.File.OpenText(mFilerun)
            Dim mStrLine As String
            Dim marraystr As String()
            Dim mtag As String
            mStrLine = xMyFile.ReadLine

            ' The designer items are dropped here, so the CMB lines in the file must supply the
            ' issue-type list again, each item keeping its leading type digit.
            ComboOpentype.Items.Clear()
            Do Until mStrLine Is Nothing
                marraystr = Split(mStrLine, ",")
                mtag = Trim(marraystr(0))
                If mtag = "LAB" Or mtag = "BTN" Or mtag = "CHB" Or mtag = "TOT" Or mtag = "GRB" Or mtag = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, marraystr)
                End If
                If mtag = "RBT" Then
                    ShowLangRadio(Me, TabControl, marraystr)
                End If
                If mtag = "CMB" Then
                    ShowLangCombo(Me, TabControl, marraystr)
                End If
                If mtag = "FRM" Then
                    ShowLangForm(Me, marraystr)
                End If
                If mtag = "TST" Or mtag = "TSP" Then
                    ShowLangToolStrip(Me, marraystr)
                End If
                If mtag = "MSG" Then
                    If marraystr(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(marraystr(1), marraystr)
                    End If
                    If marraystr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(marraystr(1), marraystr)
                    End If
                End If
                mStrLine = xMyFile.ReadLine
                ' Reading stops at the first blank line or at end of file.
                If Trim(mStrLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            xMyFile.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Adds a parameter to the command and returns its placeholder. OleDb binds "?" by position,
    ''' so parameters must be added in the order their placeholders appear in the SQL text.
    ''' </summary>
    Private Function AddParameter(ByVal mCmd As System.Data.Common.DbCommand, ByVal mName As String, ByVal mValue As Object) As String
        Dim mParam As System.Data.Common.DbParameter = mCmd.CreateParameter()
        mParam.ParameterName = "@" & mName
        mParam.Value = If(mValue, "")
        mCmd.Parameters.Add(mParam)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function
    Private Sub CleckPermission()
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

        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Permission Where Usercode=" & AddParameter(myCmd, "Usercode", myUserCode) & " "
            mSql = mSql & "And Formname=" & AddParameter(myCmd, "Formname", Me.Name)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Without a Permission row for this user and form, everything stays allowed.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Disabling the buttons does not cover F5 and F6, so PrintData checks the same
                ' flags again.
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Restores the report 1 layout, with both dates set to today and no code.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True
        ShowCondition()
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        RadioButton1.Focus()
    End Sub
    ''' <summary>
    ''' Shows the filter controls of the checked report: the date range always, the code box and
    ''' its lookup button for person, car and job, the issue-type combo for report 5. The code is
    ''' cleared so a value from another report is not carried over.
    ''' </summary>
    Private Sub ShowCondition()
        Label01.Visible = True
        Label02.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        Label03.Visible = RadioButton2.Checked
        Label04.Visible = RadioButton3.Checked
        Label05.Visible = RadioButton4.Checked
        Label06.Visible = RadioButton5.Checked
        TxtCode1.Visible = RadioButton2.Checked Or RadioButton3.Checked Or RadioButton4.Checked
        BtnSeek1.Visible = TxtCode1.Visible
        TxtCode1.Text = ""
        ComboOpentype.Visible = RadioButton5.Checked
        If ComboOpentype.Items.Count > 0 Then ComboOpentype.SelectedIndex = 0
    End Sub
    Private Sub RadioButton_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click, RadioButton3.Click, RadioButton4.Click, RadioButton5.Click
        ShowCondition()
    End Sub
    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" previews the report, any other value opens the report designer. Every report reads
    ''' View_open rows dated inside the range, registered under the name "View_open".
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
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
                myAdapter = New OleDbDataAdapter
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
                myAdapter = New SqlDataAdapter
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myAdapter = New MySqlDataAdapter
        End Select

        Dim mDs As DataSet
        Dim mRp As StiReport = New StiReport
        Dim mSql As String = "", mReport As String = "", mCondition As String

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mCondition = Label01.Text & ": " & TxtBeginday.Text & "  " & Label02.Text & ": " & TxtEndday.Text
            mSql = "Select * From View_open "
            mSql = mSql & "Where Days Between " & AddParameter(myCmd, "Beginday", TxtBeginday.DateTime.Date) & " And " & AddParameter(myCmd, "Endday", TxtEndday.DateTime.Date) & " "
            If RadioButton1.Checked = True Then
                mReport = myReportPath & "\Rep_openbyday.mrt"
            End If
            ' With no code entered, reports 2 to 4 list every person, car or job in the range.
            If RadioButton2.Checked = True Then
                mReport = myReportPath & "\Rep_openbyperson.mrt"
                If Not TxtCode1.Text = "" Then mSql = mSql & "And Personcode=" & AddParameter(myCmd, "Personcode", TxtCode1.Text) & " "
                mCondition = mCondition & "  " & Label03.Text & ": " & TxtCode1.Text
            End If
            If RadioButton3.Checked = True Then
                mReport = myReportPath & "\Rep_openbycarcode.mrt"
                If Not TxtCode1.Text = "" Then mSql = mSql & "And Carcode=" & AddParameter(myCmd, "Carcode", TxtCode1.Text) & " "
                mCondition = mCondition & "  " & Label04.Text & ": " & TxtCode1.Text
            End If
            If RadioButton4.Checked = True Then
                mReport = myReportPath & "\Rep_openbyjobno.mrt"
                If Not TxtCode1.Text = "" Then mSql = mSql & "And JobNo=" & AddParameter(myCmd, "JobNo", TxtCode1.Text) & " "
                mCondition = mCondition & "  " & Label05.Text & ": " & TxtCode1.Text
            End If
            If RadioButton5.Checked = True Then
                mReport = myReportPath & "\Rep_openbyopentype.mrt"
                ' The type is the first character of the combo text: "2 = เบิกใช้งานอื่นๆ" gives "2".
                mSql = mSql & "And Opentype=" & AddParameter(myCmd, "Opentype", Mid(ComboOpentype.Text, 1, 1)) & " "
                mCondition = mCondition & "  " & Label06.Text & ": " & ComboOpentype.Text
            End If
            mSql = mSql & "Order By Days,Docno"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
            End With
            myAdapter.SelectCommand = myCmd
            mDs = New DataSet
            myAdapter.Fill(mDs, "View_open")

            ' The empty-result warning applies only to preview; the designer still opens so the
            ' layout can be edited.
            If mChkprintdata = "P" Then
                If mDs.Tables("View_open").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            mRp.ScriptLanguage = StiReportLanguageType.VB
            mRp.Load(mReport)
            mRp.Compile()
            mRp("Companyname") = myCompanyName
            mRp("Printname") = myUserName
            mRp("ShowCondition") = mCondition
            mRp.RegData(mDs)
            If mChkprintdata = "P" Then
                mRp.Show()
            Else
                mRp.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the lookup that fits the checked report; a blank result leaves the code unchanged.
    ''' </summary>
    Private Sub BtnSeek1_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek1.Click
        Dim objSearch As Form = Nothing
        If RadioButton2.Checked = True Then objSearch = New Frm_seekpersoncode
        If RadioButton3.Checked = True Then objSearch = New Frm_seekcarcode
        If RadioButton4.Checked = True Then objSearch = New Frm_seekjob
        If objSearch Is Nothing Then Exit Sub
        objSearch.Location = New Point(129, 101)
        objSearch.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtCode1.Text = myFormParameterStrA
        End If
    End Sub
End Class
