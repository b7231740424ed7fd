Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
''' <summary>
''' Company profile: edits the one row of the Company table that Frm_login's SetCompany reads
''' into the myCompany* and option globals at the next login, and that sale and job-bill
''' printing read for their bill types and custom template files.
''' </summary>
Public Class Frm_company
    ''' <summary>
    ''' These permissions are held as the string "Y", not a Boolean. CleckPermission replaces
    ''' them when a Permission row exists for this user and form.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"

    Private Sub Frm_company_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        ' Languages are set before the permission check so that any error shown there uses the
        ' translated mErrorMsg.
        SetLanguage()
        CleckPermission()
        ShowCompany()
    End Sub
    Private Sub SetLanguage()
        Dim myFile As String
        myFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(myFile) Then
            Exit Sub
        End If
        Using objReader As System.IO.StreamReader = System.IO.File.OpenText(myFile)
            Dim TextLine As String
            Dim txt() As String
            Dim texttype As String
            TextLine = objReader.ReadLine()
            ' The designer items of the combos are dropped here, so the CMB lines in the file must
            ' supply them again, each item keeping its leading code.
            ComboSettax.Items.Clear()
            ComboRunningdigit.Items.Clear()
            ComboPrintbilltype.Items.Clear()
            ComboPrintservicebilltype.Items.Clear()
            Do While Not TextLine Is Nothing
                txt = Split(TextLine, ",")
                texttype = Trim(txt(0))
                If texttype = "LAB" Or texttype = "BTN" Or texttype = "CHB" Or texttype = "TOT" Or texttype = "GRB" Or texttype = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, txt)
                End If
                If texttype = "RBT" Then
                    ShowLangRadio(Me, TabControl, txt)
                End If
                If texttype = "CMB" Then
                    ShowLangCombo(Me, TabControl, txt)
                End If
                If texttype = "FRM" Then
                    ShowLangForm(Me, txt)
                End If
                If texttype = "TST" Or texttype = "TSP" Then
                    ShowLangToolStrip(Me, txt)
                End If
                If texttype = "MSG" Then
                    If txt(1) = "ADD" Then mAddMsg = ShowLangMSG(txt(1), txt)
                    If txt(1) = "WAN" Then mWarningMsg = ShowLangMSG(txt(1), txt)
                    If txt(1) = "ERR" Then mErrorMsg = ShowLangMSG(txt(1), txt)
                End If
                TextLine = objReader.ReadLine()
                ' Reading stops at end of file or at the first blank line.
                If Trim(TextLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            objReader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Adds a named parameter to the shared myCmd and returns the placeholder to put in the SQL
    ''' text. OleDb binds "?" by position, so parameters must be added in the same order their
    ''' placeholders appear in the statement.
    ''' </summary>
    Private Function AddParam(ByVal paramName As String, ByVal paramValue As Object) As String
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & paramName
        myParam.Value = If(paramValue, "")
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & paramName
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
        Dim myStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myStr = "Select * From Permission Where Usercode=" & AddParam("Usercode", myUserCode) & " "
            myStr &= "And Formname=" & AddParam("Formname", Me.Name)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                ' Disabling the button does not cover F2, so SaveData checks the same flag again.
                If mCanadd = "N" Then ToolStripSave.Enabled = False
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Gives "" for a NULL column, so a row with empty columns still loads.
    ''' </summary>
    Private Function ReadText(ByVal mName As String) As String
        If IsDBNull(mySqldr.Item(mName)) Then Return ""
        Return mySqldr.Item(mName).ToString
    End Function

    ''' <summary>
    ''' Selects the combo item whose text starts with the stored code, for example "2" selects
    ''' "2 = สินค้าแยกภาษี". With no match the first item is selected.
    ''' </summary>
    Private Sub SelectCode(ByVal mCombo As ComboBox, ByVal mCode As String)
        Dim i As Integer
        If mCombo.Items.Count = 0 Then Exit Sub
        mCombo.SelectedIndex = 0
        For i = 0 To mCombo.Items.Count - 1
            If Trim(mCode) <> "" AndAlso mCombo.Items(i).ToString.StartsWith(Trim(mCode)) Then
                mCombo.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills the form from the first Company row. With an empty table the boxes show the values
    ''' the program runs with now (the myCompany* globals), so the first save writes a full row.
    ''' </summary>
    Private Sub ShowCompany()
        TxtCompanyname.Text = myCompanyName
        TxtCompanySname.Text = myCompanySName
        TxtCompanyBranchcode.Text = myCompanyBranchcode
        TxtCompanyaddr1.Text = myCompanyAddr1
        TxtCompanyaddr2.Text = myCompanyAddr2
        TxtCompanytel.Text = myCompanyTel
        TxtCompanyfax.Text = myCompanyFax
        TxtCompanymail.Text = myCompanyMail
        TxtCompanyweb.Text = myCompanyWeb
        TxtCompanytax.Text = myCompanyTax
        TxtCompanyreg.Text = myCompanyReg
        TxtTaxrate.Value = myTaxrate
        SelectCode(ComboSettax, mySetTax)
        TxtDatebegin.DateTime = myDatebegin
        SelectCode(ComboRunningdigit, myRunDigit)
        ' SetCompany turns myLogclear into the day offset 1 - days once it has run, so a value
        ' below 1 is turned back into the number of days.
        If myLogclear > 0 Then TxtLogclear.Value = myLogclear Else TxtLogclear.Value = 1 - myLogclear
        TxtComportno.Text = myComportno
        CheckRunningdoc.Checked = (myRunDoc = "Y")
        CheckClearText.Checked = (myClearText = "Y")
        CheckSetbarcode.Checked = (mySetbarcode = "Y")
        CheckSeekauto.Checked = (mySeekauto = "Y")
        CheckJobprocess.Checked = (myJobprocess = "Y")
        CheckCashdrawer.Checked = (myCashdrawer = "Y")
        SelectCode(ComboPrintbilltype, myPrintbilltype)
        SelectCode(ComboPrintservicebilltype, myPrintservicebilltype)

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
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Company "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first row is read, as SetCompany does.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtCompanyname.Text = ReadText("Companyname")
                TxtCompanySname.Text = ReadText("CompanySname")
                TxtCompanyBranchcode.Text = ReadText("CompanyBranchcode")
                TxtCompanyaddr1.Text = ReadText("Companyaddr1")
                TxtCompanyaddr2.Text = ReadText("Companyaddr2")
                TxtCompanytel.Text = ReadText("Companytel")
                TxtCompanyfax.Text = ReadText("Companyfax")
                TxtCompanymail.Text = ReadText("Companymail")
                TxtCompanyweb.Text = ReadText("Companyweb")
                TxtCompanytax.Text = ReadText("Companytax")
                TxtCompanyreg.Text = ReadText("Companyreg")
                TxtTaxrate.Value = Val(ReadText("Taxrate"))
                SelectCode(ComboSettax, ReadText("Settax"))
                If Not IsDBNull(mySqldr.Item("Datebegin")) Then TxtDatebegin.DateTime = mySqldr.Item("Datebegin")
                SelectCode(ComboRunningdigit, ReadText("Runningdigit"))
                TxtLogclear.Value = Val(ReadText("Logclear"))
                TxtComportno.Text = ReadText("Comportno")
                CheckRunningdoc.Checked = (ReadText("Runningdoc") = "Y")
                CheckClearText.Checked = (ReadText("ClearText") = "Y")
                CheckSetbarcode.Checked = (ReadText("Setbarcode") = "Y")
                CheckSeekauto.Checked = (ReadText("Seekauto") = "Y")
                CheckJobprocess.Checked = (ReadText("Jobprocess") = "Y")
                CheckCashdrawer.Checked = (ReadText("Cashdrawer") = "Y")
                SelectCode(ComboPrintbilltype, ReadText("Printbilltype"))
                SelectCode(ComboPrintservicebilltype, ReadText("Printservicebilltype"))
                TxtBilltaxfile.Text = ReadText("Billtaxfile")
                TxtBilltmpfile.Text = ReadText("Billtmpfile")
                TxtServicetaxfile.Text = ReadText("Servicetaxfile")
                TxtServicetmpfile.Text = ReadText("Servicetmpfile")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_company_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back, as Tab and Shift+Tab would.
        If e.KeyCode = Keys.Enter Then System.Windows.Forms.SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Down Then System.Windows.Forms.SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Up Then System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' Ctrl+L opens the language editor for this form, except when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FORMLANG As New Frm_language
                FORMLANG.Location = New Point(129, 101)
                FORMLANG.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character once KeyDown has already turned it into Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the form into the Company row: an Update when the row exists, an Insert into an
    ''' empty table. The values take effect at the next login, when SetCompany reads them.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" Then Exit Sub
        If Trim(TxtCompanyname.Text) = "" Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TabControl.SelectedIndex = 0
            TxtCompanyname.Focus()
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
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
        Dim myStr As String = ""
        Dim mColumns() As String = {"Companyname", "CompanySname", "CompanyBranchcode", "Companyaddr1", "Companyaddr2", _
                                    "Companytel", "Companyfax", "Companymail", "Companyweb", "Companytax", "Companyreg", _
                                    "Taxrate", "Settax", "Datebegin", "Runningdoc", "Runningdigit", "ClearText", "Setbarcode", _
                                    "Seekauto", "Jobprocess", "Logclear", "Cashdrawer", "Comportno", _
                                    "Printbilltype", "Printservicebilltype", "Billtaxfile", "Billtmpfile", "Servicetaxfile", "Servicetmpfile"}
        Dim mValues() As Object = {TxtCompanyname.Text, TxtCompanySname.Text, TxtCompanyBranchcode.Text, TxtCompanyaddr1.Text, TxtCompanyaddr2.Text, _
                                   TxtCompanytel.Text, TxtCompanyfax.Text, TxtCompanymail.Text, TxtCompanyweb.Text, TxtCompanytax.Text, TxtCompanyreg.Text, _
                                   TxtTaxrate.Value, Mid(ComboSettax.Text, 1, 1), TxtDatebegin.DateTime.Date, YesNo(CheckRunningdoc), Mid(ComboRunningdigit.Text, 1, 1), _
                                   YesNo(CheckClearText), YesNo(CheckSetbarcode), YesNo(CheckSeekauto), YesNo(CheckJobprocess), CInt(TxtLogclear.Value), _
                                   YesNo(CheckCashdrawer), TxtComportno.Text, Mid(ComboPrintbilltype.Text, 1, 1), Mid(ComboPrintservicebilltype.Text, 1, 1), _
                                   TxtBilltaxfile.Text, TxtBilltmpfile.Text, TxtServicetaxfile.Text, TxtServicetmpfile.Text}
        Dim i As Integer
        Dim mCount As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = "Select Count(*) From Company"
                .Connection = myConn
                .Transaction = myTr
                mCount = CInt(.ExecuteScalar())
            End With
            If mCount = 0 Then
                Dim mMarks As String = ""
                For i = 0 To mColumns.Length - 1
                    mMarks &= If(i = 0, "", ",") & AddParam(mColumns(i), mValues(i))
                Next
                myStr = "Insert Into Company(" & String.Join(",", mColumns) & ") Values (" & mMarks & ")"
            Else
                ' There is no Where clause: the table holds the one company row.
                myStr = "Update Company Set "
                For i = 0 To mColumns.Length - 1
                    myStr &= If(i = 0, "", ",") & mColumns(i) & "=" & AddParam(mColumns(i), mValues(i))
                Next
            End If
            With myCmd
                .CommandText = myStr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtCompanyname.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtCompanyname.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtCompanyname.Text, "E", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback can fail when Open or BeginTransaction failed; only the first message is
            ' shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Function YesNo(ByVal mCheck As CheckBox) As String
        If mCheck.Checked Then Return "Y"
        Return "N"
    End Function
End Class
