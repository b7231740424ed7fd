' Maintains the Pdcode table, whose rows pair a Pdcode key with a Pddes description, through a
' form that adds, edits, deletes, looks up and prints them. On load it applies translated captions
' and messages from a per-form language file. It then reads the current user's row in Permission
' to decide which toolbar actions work. The form's mode lives in its title: ClearText sets Add, a
' successful lookup in ShowPdcode sets Edit, and SaveData reads the mode back to choose between
' insert and update. Each database method creates a new connection and command for the provider
' chosen by myDatabasetype, opens the connection, does its work and closes it again.
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

Public Class Frm_pdcode
    ''' <summary>
    ''' Permission flags start as "Y", so a user with no matching Permission row keeps every action.
    ''' CleckPermission overwrites them from the database, and each action method tests its own flag
    ''' against "N" before doing anything.
    ''' </summary>
    Private mCanopen As String = "Y", mCanadd As String = "Y", mCanedit As String = "Y"
    Private mCandelete As String = "Y", mCanprint As String = "Y", mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the form title as it stands after translation, so each SetMode call starts from the
    ''' same base text rather than from the current, already-marked title.
    ''' </summary>
    Private mFormtext As String = ""
    '------------------------ข้อความเมื่อนำเอาข้อมูลเข้าสู่ฐานข้อมูล---------------

    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Default confirmation and warning texts, including mErrorMsg above. SetLanguage replaces any
    ''' of them for which the language file has a MSG line with the matching key (ADD, EDT, DEL,
    ''' WAN, DUP, NFD or ERR).
    ''' </summary>
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    '------------------------------------------------------------------
    Private Sub Frm_pdcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        ' SetLanguage runs before the title is captured, so mFormtext holds the translated
        ' caption. ClearText then leaves the form in Add mode with empty fields.
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        '--------------------------พื้นที่แปลภาษา----------------------------------
        Dim strFilename As String = Application.StartupPath & "\" & "Language\" & Me.Name & ".ns"
        ' With no language file, the designer captions and the default messages stay in place.
        If Not System.IO.File.Exists(strFilename) Then
            Exit Sub
        End If
        Dim ReadStr As String
        Using objReader As IO.StreamReader = IO.File.OpenText(strFilename)
            ReadStr = objReader.ReadLine
            Do While ReadStr IsNot Nothing
                ' Each line is comma separated. The first field is a tag naming the kind of item,
                ' and the whole line goes to the matching ShowLang helper. For example, a line
                ' starting "MSG,DEL" replaces mDeleteMsg with what ShowLangMSG builds from the
                ' fields.
                Dim mSubStr() As String = Split(ReadStr, ",")
                Select Case Trim(mSubStr(0))
                    Case "LAB", "BTN", "CHB", "TOT", "GRB", "TAB"
                        ShowLangText(Me, TabControl, ToolTip, mSubStr)
                    Case "RBT"
                        ShowLangRadio(Me, TabControl, mSubStr)
                    Case "CMB"
                        ShowLangCombo(Me, TabControl, mSubStr)
                    Case "FRM"
                        ShowLangForm(Me, mSubStr)
                    Case "TST", "TSP"
                        ShowLangToolStrip(Me, mSubStr)
                    Case "MSG"
                        If mSubStr(1) = "ADD" Then mAddMsg = ShowLangMSG(mSubStr(1), mSubStr)
                        If mSubStr(1) = "EDT" Then mEditMsg = ShowLangMSG(mSubStr(1), mSubStr)
                        If mSubStr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mSubStr(1), mSubStr)
                        If mSubStr(1) = "WAN" Then mWarningMsg = ShowLangMSG(mSubStr(1), mSubStr)
                        If mSubStr(1) = "DUP" Then mDupMsg = ShowLangMSG(mSubStr(1), mSubStr)
                        If mSubStr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mSubStr(1), mSubStr)
                        If mSubStr(1) = "ERR" Then mErrorMsg = ShowLangMSG(mSubStr(1), mSubStr)
                End Select
                ReadStr = objReader.ReadLine
                ' Reading stops at the end of the file or at the first blank line. VB's Trim turns
                ' Nothing into an empty string, so the end of the file ends the loop here.
                If Trim(ReadStr).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
        '---------------------------------------------------------------------------------
    End Sub
    Private Function SqlParam(mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function
    ''' <summary>
    ''' Reads the Permission row for myUserCode and this form's name, then disables the toolbar
    ''' buttons for denied actions. The shortcut keys call the same methods, and those methods test
    ''' the flags again.
    ''' </summary>
    Private Sub CleckPermission()
        ' myConn and myCmd are not declared in this form, so each method creates new objects of
        ' the provider's type before using them. A myDatabasetype outside 0 to 2 leaves whatever
        ' objects were already there.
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
        Dim mySql As String = ""

        '------------------ค้นหาฟอร์ม---------------------------------------
        Dim mFrm As String = Me.Name
        '-----------------------------------------------------------------

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' With OleDb this becomes "Select * From Permission Where Usercode=? And Formname=?",
            ' which is why Usercode is added first below.
            mySql = "Select * From Permission Where Usercode=" & SqlParam("Usercode") & " "
            mySql = mySql & "And Formname=" & SqlParam("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFrm)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. HasRows reports whether the query returned
            ' anything, whatever Read returned.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled while either adding or editing is allowed, because SaveData
                ' picks one of the two by mode.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            ' Errors are shown but not rethrown, so a failed permission read leaves every flag at
            ' "Y".
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down move to the next control, and Up moves back ("+" means Shift in SendKeys).
    ''' The function keys map to the toolbar actions: F2 save, F3 delete, F4 clear, F5 print, F6
    ''' design, F9 close and F12 toggle the title mode.
    ''' </summary>
    Private Sub Frm_Pdcode_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim Language As New Frm_language
                With Language
                    .Location = New System.Drawing.Point(129, 101)
                End With
                Language.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Marks the Enter character as handled, so it goes no further once KeyDown has already turned
    ''' it into a Tab.
    ''' </summary>
    Private Sub Frm_Pdcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(sender As Object, e As EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets to Add mode by rebuilding the title from mFormtext, empties both fields and puts the
    ''' cursor in the code box.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        TxtPdcode.Text = ""
        TxtPddes.Text = ""
        TxtPdcode.Focus()
    End Sub
    Private Sub ToolStripSave_Click(sender As Object, e As EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' Does nothing when both add and edit are denied. Otherwise the mode read back from the title
    ''' picks the path: a record loaded by ShowPdcode is updated, and anything else is inserted.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
    ''' <summary>
    ''' Inserts a new code inside a transaction, after checking that the code does not already
    ''' exist.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        ' A blank or spaces-only code is refused before any connection is made. Pddes may be
        ' empty.
        If Trim(TxtPdcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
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
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The existence check and the insert run in one ReadCommitted transaction on the same
            ' connection.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '----------------------------------------------
            mySql = "Select * From Pdcode Where Pdcode=" & SqlParam("Pdcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Pdcode", TxtPdcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' An existing code shows the duplicate message and stops before anything is written,
            ' leaving the transaction uncommitted.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the same connection runs the insert.
            mySqldr.Close()
            '----------------------------------------------
            mySql = "Insert Into Pdcode (Pdcode,Pddes)"
            ' Pdcode comes before Pddes both here and in the parameter order below, which keeps
            ' the positional OleDb markers lined up. For type 1 the text reads "Insert Into Pdcode
            ' (Pdcode,Pddes) Values (@Pdcode,@Pddes)".
            mySql = mySql & " Values (" & SqlParam("Pdcode") & ","
            mySql = mySql & SqlParam("Pddes") & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Pdcode", TxtPdcode.Text)
                .Parameters.AddWithValue("@Pddes", TxtPddes.Text)
                .ExecuteNonQuery()
            End With
            myTr.Commit()

            myConn.Close()
            ' The form clears only when the shared myClearText is "Y". Otherwise the values stay
            ' on screen and the title stays in Add mode, so saving again reports a duplicate.
            If myClearText = "Y" Then ClearText()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback errors are swallowed, so the user sees only the original error. Finally
            ' still closes the connection.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the description of an existing code. The update never changes the Pdcode key.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtPdcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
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
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '----------------------------------------------
            mySql = "Select * From Pdcode Where Pdcode=" & SqlParam("Pdcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Pdcode", TxtPdcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' The code may have been removed, or a code not in the table may have been typed while
            ' in Edit mode. Either way the not-found message is shown and the title goes back to
            ' Add, so the next save inserts.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Text = SetMode(mFormtext, "Add")
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            '----------------------------------------------
            mySql = "Update Pdcode Set "
            mySql = mySql & "Pddes=" & SqlParam("Pddes") & " "
            mySql = mySql & "Where Pdcode=" & SqlParam("Pdcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Pddes", TxtPddes.Text)
                .Parameters.AddWithValue("@Pdcode", TxtPdcode.Text)
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            ' Unlike AddData, this path does not close the connection here. The Finally block
            ' closes it.
            If myClearText = "Y" Then ClearText()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' Not-found (above) and ClearText set Add mode; otherwise the form stays in Edit mode.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the code box with any text loads that code if it exists, which is how typing a known
    ''' code switches the form into Edit mode.
    ''' </summary>
    Private Sub TxtPdcode_Leave(sender As Object, e As EventArgs) Handles TxtPdcode.Leave
        If TxtPdcode.Text.Length > 0 Then ShowPdcode(TxtPdcode.Text)
    End Sub
    ''' <summary>
    ''' Shows the lookup dialog modally, then reads the shared myFormParameterStrA. A non-blank
    ''' value is loaded as the chosen code.
    ''' </summary>
    Private Sub BtnSeek_Click(sender As Object, e As EventArgs) Handles BtnSeek.Click
        Dim SeekPdcode As New Frm_seekpdcode
        With SeekPdcode
            .Location = New System.Drawing.Point(129, 101)
        End With
        SeekPdcode.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then ShowPdcode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Reads one row by code, without a transaction. On a match the title switches to Edit and both
    ''' boxes are filled from the row. With no match, the fields and the mode are left as they were.
    ''' </summary>
    Private Sub ShowPdcode(SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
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
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------------------------
            mySql = "Select * From Pdcode Where Pdcode=" & SqlParam("Pdcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Pdcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtPdcode.Text = mySqldr.Item("Pdcode")
                TxtPddes.Text = mySqldr.Item("Pddes")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripDel_Click(sender As Object, e As EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the code in the box after confirming the row exists, inside a transaction like
    ''' AddData and EditData.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtPdcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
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
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '----------------------------------------------
            mySql = "Select * From Pdcode  Where Pdcode=" & SqlParam("Pdcode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Pdcode", TxtPdcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' A missing code leaves the form as it is, whereas EditData also resets the mode.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            '----------------------------------------------
            mySql = "Delete From Pdcode "
            mySql = mySql & "Where Pdcode=" & SqlParam("Pdcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Pdcode", TxtPdcode.Text)
                .ExecuteNonQuery()
            End With
            myTr.Commit()

            myConn.Close()
            ' A successful delete always clears the form, whatever myClearText says, because the
            ' shown record no longer exists.
            ClearText()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(sender As Object, e As EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(sender As Object, e As EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" shows the report preview and needs the print right. Any other value opens the designer
    ''' and needs the design right.
    ''' </summary>
    Private Sub PrintData(mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                ' Only a connection is created here. The command comes with the data adapter built
                ' below.
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim rpt As New StiReport
        ' The layout is loaded from Rep_pdcode.mrt in the folder held by the shared myReportPath.
        Dim mReportPath As String = myReportPath & "\Rep_pdcode.mrt"
        Dim mySql As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The report covers every row of Pdcode, ordered by code, not only the record on
            ' screen.
            mySql = "Select * From Pdcode Order By Pdcode"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
            End Select
            Dim myDataset As New DataSet
            ' The filled table is named "Pdcode", and RegData registers it with the report under
            ' that name.
            myAdapter.Fill(myDataset, "Pdcode")
            ' An empty table stops the preview with the not-found message. The designer still
            ' opens with no rows.
            If mChkprintdata = "P" Then
                If myDataset.Tables("Pdcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If


            ' The script language is set before the layout is loaded and compiled. The Companyname
            ' and Printname values are then set on the compiled report.
            rpt.ScriptLanguage = StiReportLanguageType.VB
            rpt.Load(mReportPath)
            rpt.Compile()

            rpt("Companyname") = myCompanyName
            rpt("Printname") = myUserName

            rpt.RegData(myDataset)
            If mChkprintdata = "P" Then
                rpt.Show()
            Else
                rpt.Design()
            End If
            myConn.Close()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Restores the normal cursor on every path, including errors.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class
