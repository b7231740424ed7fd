' Runs a form for keeping one table of car records (code, brand, class, model, colour,
' registration number) on an OleDb, SQL Server or MySQL database chosen by myDatabasetype. On load
' the form applies a language file, reads this user's rights from the Permission table and clears
' itself into add mode. The mode is kept in the window title: ClearText and ShowCarcode write it
' with SetMode, and SaveData reads it back with ChkMode to choose between insert and update. Each
' data method builds new provider objects in the shared myConn and myCmd, and opens and closes its
' own connection. Add, edit and delete each run inside a transaction.
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Public Class Frm_carcode
    'Check Permission
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    ''' <summary>
    ''' Base window title, taken after the language file is applied; SetMode builds the visible
    ''' title with the current mode from it.
    ''' </summary>
    Private mFormtext As String = ""
    ''' <summary>
    ''' Prefix shown before an exception's message; this and the prompts below can be replaced by
    ''' MSG lines in the language file.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_carcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        ' Taken after SetLanguage so that the translated title becomes the base; ClearText must
        ' come after this line because it builds the title from mFormtext.
        mFormtext = Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        Dim mFilename As String
        Dim myReader As System.IO.StreamReader
        Dim mLine As String
        Dim mField() As String
        Dim mType As String

        ' For this form the path is StartupPath\Language\Frm_carcode.ns; when the file is missing
        ' the designer texts and default messages stay as they are.
        mFilename = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(mFilename) = False Then
            Exit Sub
        End If

        myReader = System.IO.File.OpenText(mFilename)
        Try
            mLine = myReader.ReadLine
            Do Until mLine Is Nothing
                ' Each line is comma-separated, and its first field is a type tag that picks which
                ' helper applies the rest of the fields.
                mField = Split(mLine, ",")
                mType = Trim(mField(0))
                If mType = "LAB" Or _
                    mType = "BTN" Or _
                    mType = "CHB" Or _
                    mType = "TOT" Or _
                    mType = "GRB" Or _
                    mType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mField)
                End If
                If mType = "RBT" Then
                    ShowLangRadio(Me, TabControl, mField)
                End If
                If mType = "CMB" Then
                    ShowLangCombo(Me, TabControl, mField)
                End If
                If mType = "FRM" Then
                    ShowLangForm(Me, mField)
                End If
                If mType = "TST" Or mType = "TSP" Then
                    ShowLangToolStrip(Me, mField)
                End If
                ' For MSG lines the second field says which prompt to replace, e.g. a line
                ' starting "MSG,DEL" replaces mDeleteMsg.
                If mType = "MSG" Then
                    If mField(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mField(1), mField)
                    End If
                    If mField(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mField(1), mField)
                    End If
                    If mField(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mField(1), mField)
                    End If
                    If mField(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mField(1), mField)
                    End If
                    If mField(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mField(1), mField)
                    End If
                    If mField(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mField(1), mField)
                    End If
                    If mField(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mField(1), mField)
                    End If
                End If
                mLine = myReader.ReadLine
                ' Reading stops at the first blank line as well as at end of file, because Trim of
                ' Nothing gives an empty string; lines after a blank line are ignored.
                If Trim(mLine).Length = 0 Then Exit Do
            Loop
            myReader.Close()
        Finally
            If myReader IsNot Nothing Then
                myReader.Dispose()
            End If
        End Try
    End Sub
    Private Function ParamName(ByVal Name As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & Name
    End Function
    ''' <summary>
    ''' The parameter is always named "@" plus Name, so with OleDb, whose SQL holds only "?", values
    ''' bind by position, and every caller must add parameters in the same order as their markers
    ''' appear in the SQL.
    ''' </summary>
    Private Sub AddParam(ByVal Name As String, ByVal Value As Object)
        Dim mParam As Object

        ' A Nothing value is sent as an empty string.
        If Value Is Nothing Then Value = ""
        ' Held as Object so that the same late-bound code builds a parameter for whichever
        ' provider myCmd belongs to.
        mParam = myCmd.CreateParameter
        mParam.ParameterName = "@" & Name
        mParam.Value = Value
        myCmd.Parameters.Add(mParam)
    End Sub
    Private Sub CleckPermission()
        ' Fresh provider objects replace the shared myConn and myCmd; when the type is outside 0
        ' to 2 the earlier objects are kept and used.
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

        Dim mFormName As String
        Dim mSqlStr As String = ""

        mFormName = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The SQL selects the row for this user and this form; for OleDb it reads "...Where
            ' Usercode=? And Formname=?", so Usercode must be added first.
            mSqlStr = "Select * From Permission Where Usercode=" & ParamName("Usercode") & " "
            mSqlStr = mSqlStr & "And Formname=" & ParamName("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Connection = myConn
                .Parameters.Clear()
                AddParam("Usercode", myUserCode)
                AddParam("Formname", mFormName)
                mySqldr = .ExecuteReader
            End With
            ' HasRows tells whether the query matched anything; the Item reads below rely on this
            ' Read having moved onto the first row.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so a stored "n" also denies the right.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save stays enabled while either add or edit is allowed, because the one button
                ' serves both; AddData and EditData check their own right again.
                If mCanadd = "N" And mCanedit = "N" Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = "N" Then
                    ToolStripDel.Enabled = False
                End If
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
            ' The connection is closed on every path, so the Canopen check above only changes the
            ' state before this close.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub Frm_carcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim mFormPopup As Frm_language

        ' Enter and Down move focus to the next control and Up moves it back, using simulated Tab
        ' and Shift+Tab keystrokes.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        ' Function keys repeat the toolbar: F2 save, F3 delete, F4 clear, F5 print preview, F6
        ' report design, F9 close.
        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()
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
            ' F12 changes the mode part of the title through SwitchMode, which changes whether the
            ' next save runs AddData or EditData.
            Text = SwitchMode(Text)
        End If
        ' Ctrl+L opens the language popup unless myVersion is "SS"; this form's name is passed to
        ' it through the shared myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                mFormPopup = New Frm_language
                With mFormPopup
                    .Location = New Point(129, 101)
                    .ShowDialog()
                End With
            End If
        End If
    End Sub
    Private Sub Frm_carcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Return is marked handled, so the focused control does not also get it as a typed
        ' character after KeyDown has moved focus.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Puts the title back into add mode as well as blanking every field, so a save after
        ' clearing runs an insert.
        Text = SetMode(mFormtext, "Add")
        TxtCarcode.Text = ""
        TxtCarbrand.Text = ""
        TxtCarclass.Text = ""
        TxtCarmodel.Text = ""
        TxtCarcolor.Text = ""
        TxtCarregno.Text = ""
        TxtCarcode.Focus()
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        ' Nothing is done when both rights are denied; otherwise the mode decides, and the called
        ' method checks its own right.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' ChkMode reads the mode from the title; "A" means add, and every other result goes to
        ' EditData.
        If ChkMode(Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
    Private Sub AddData()
        Dim mSqlstr As String
        Dim mSqldr As OleDb.OleDbDataReader
        Dim mTr As OleDb.OleDbTransaction
        Dim mSqlSDr As SqlClient.SqlDataReader
        Dim mTr_ms As SqlClient.SqlTransaction
        Dim mSqlMyr As MySqlDataReader
        Dim mTr_my As MySqlTransaction

        ' Guard clauses run in order: right, non-blank code, then a Yes/No prompt; a code of only
        ' spaces counts as blank.
        If mCanadd = "N" Then Exit Sub
        If Trim(TxtCarcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' New connection and command objects are made for this call, so nothing left over from an
        ' earlier reader or transaction is reused.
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

        mSqlstr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                'Begin Tranjection Here
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
                'Check Duplicate Data
                mSqlstr = "Select * From  Carcode Where Carcode=" & ParamName("Carcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlstr
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    AddParam("Carcode", TxtCarcode.Text)
                    ' The existence check runs inside the same ReadCommitted transaction as the
                    ' insert, on the same command object.
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' A matching code stops the insert with the duplicate message; both the reader and
                ' the connection are closed before leaving.
                If mySqldr.HasRows = True Then
                    MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
                ' The reader must be closed before the same connection runs the insert.
                mySqldr.Close()

                ' For OleDb the text becomes "Insert Into Carcode (...) Values (?,?,?,?,?,?)", and
                ' the six AddParam calls below follow the same column order.
                mSqlstr = "Insert Into Carcode (Carcode,Carbrand,Carclass,Carmodel,Carcolor,Carregno) "
                mSqlstr = mSqlstr & "Values (" & ParamName("Carcode") & ","
                mSqlstr = mSqlstr & ParamName("Carbrand") & ","
                mSqlstr = mSqlstr & ParamName("Carclass") & ","
                mSqlstr = mSqlstr & ParamName("Carmodel") & ","
                mSqlstr = mSqlstr & ParamName("Carcolor") & ","
                mSqlstr = mSqlstr & ParamName("Carregno") & ")"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlstr
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    AddParam("Carcode", TxtCarcode.Text)
                    AddParam("Carbrand", TxtCarbrand.Text)
                    AddParam("Carclass", TxtCarclass.Text)
                    AddParam("Carmodel", TxtCarmodel.Text)
                    AddParam("Carcolor", TxtCarcolor.Text)
                    AddParam("Carregno", TxtCarregno.Text)
                    .ExecuteNonQuery()
                End With
                ' The commit is reached only when the check and the insert both succeeded; the
                ' shared myClearText setting decides whether the form then clears.
                myTr.Commit()
                myConn.Close()
                If myClearText = "Y" Then
                    ClearText()
                End If
            End With
        Catch ex As Exception
            ' Any exception is shown with mErrorMsg in front, then a rollback is tried; an error
            ' from the rollback itself is swallowed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Close runs again here even after the Try block has closed the connection.
            myConn.Close()
        End Try
    End Sub
    Private Sub EditData()
        Dim mSqlstr As String
        Dim mSqldr As OleDb.OleDbDataReader
        Dim mTr As OleDb.OleDbTransaction
        Dim mSqlSDr As SqlClient.SqlDataReader
        Dim mTr_ms As SqlClient.SqlTransaction
        Dim mSqlMyr As MySqlDataReader
        Dim mTr_my As MySqlTransaction

        ' The steps are the same as in AddData, except that here the code must already exist.
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtCarcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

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

        mSqlstr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                'Begin Tranjection Here
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
                'Check Duplicate Data
                mSqlstr = "Select * From  Carcode Where Carcode=" & ParamName("Carcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlstr
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    AddParam("Carcode", TxtCarcode.Text)
                    ' This select checks that the row exists; it does not look for duplicates.
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' A missing code shows the not-found message and puts the title back into add
                ' mode, so the next save inserts the record instead.
                If mySqldr.HasRows = False Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Text = SetMode(mFormtext, "Add")
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
                mySqldr.Close()

                ' Carcode is the key and is not updated; for OleDb the text reads "Update Carcode
                ' Set Carbrand=?,...,Carregno=? Where Carcode=? ".
                mSqlstr = "Update Carcode Set "
                mSqlstr = mSqlstr & "Carbrand=" & ParamName("Carbrand") & ","
                mSqlstr = mSqlstr & "Carclass=" & ParamName("Carclass") & ","
                mSqlstr = mSqlstr & "Carmodel=" & ParamName("Carmodel") & ","
                mSqlstr = mSqlstr & "Carcolor=" & ParamName("Carcolor") & ","
                mSqlstr = mSqlstr & "Carregno=" & ParamName("Carregno") & " "
                mSqlstr = mSqlstr & "Where Carcode=" & ParamName("Carcode") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlstr
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    ' Carcode is added last because its marker comes last in the SQL; with OleDb's
                    ' positional binding, moving it earlier would put values into the wrong
                    ' columns.
                    AddParam("Carbrand", TxtCarbrand.Text)
                    AddParam("Carclass", TxtCarclass.Text)
                    AddParam("Carmodel", TxtCarmodel.Text)
                    AddParam("Carcolor", TxtCarcolor.Text)
                    AddParam("Carregno", TxtCarregno.Text)
                    AddParam("Carcode", TxtCarcode.Text)
                    .ExecuteNonQuery()
                End With
                ' Commit comes only after the update ran without an exception; no check is made on
                ' the number of affected rows.
                myTr.Commit()
                myConn.Close()
                If myClearText = "Y" Then
                    ClearText()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    Private Sub DeleteData()
        Dim mSqlstr As String
        Dim mSqldr As OleDb.OleDbDataReader
        Dim mTr As OleDb.OleDbTransaction
        Dim mSqlSDr As SqlClient.SqlDataReader
        Dim mTr_ms As SqlClient.SqlTransaction
        Dim mSqlMyr As MySqlDataReader
        Dim mTr_my As MySqlTransaction

        ' The steps follow EditData: right, non-blank code, prompt, then an existence check inside
        ' the transaction.
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtCarcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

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

        mSqlstr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                'Begin Tranjection Here
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
                'Check Duplicate Data
                mSqlstr = "Select * From  Carcode Where Carcode=" & ParamName("Carcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlstr
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    AddParam("Carcode", TxtCarcode.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = False Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
                mySqldr.Close()

                ' Deletes every row with this code; for OleDb it reads "Delete From Carcode Where
                ' Carcode=?".
                mSqlstr = "Delete From Carcode "
                mSqlstr = mSqlstr & "Where Carcode=" & ParamName("Carcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlstr
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    AddParam("Carcode", TxtCarcode.Text)
                    .ExecuteNonQuery()
                End With
                myTr.Commit()
                myConn.Close()
                ' Unlike add and edit, a delete always clears the form, whatever myClearText
                ' holds.
                ClearText()
            End With
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Leaving the code box with text in it loads any matching record, which puts the form into
    ''' edit mode; a code that is not found leaves the fields and mode as they were.
    ''' </summary>
    Private Sub TxtCarcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCarcode.Leave
        If TxtCarcode.Text.Length > 0 Then
            ShowCarcode(TxtCarcode.Text)
        End If
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' The seek form is shown modally, and the code is read afterwards from the shared
        ' myFormParameterStrA.
        Dim mFormPopup As New Frm_seekcarcode
        With mFormPopup
            .Location = New Point(129, 101)
            .ShowDialog(Me)
        End With
        ' A code of only spaces is ignored here.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowCarcode(myFormParameterStrA)
        End If
    End Sub
    Private Sub ShowCarcode(ByVal SeekCode As String)
        Dim mSqlstr As String
        Dim mSqldr As OleDb.OleDbDataReader
        Dim mSqlSDr As SqlClient.SqlDataReader
        Dim mSqlMyr As MySqlDataReader

        ' ShowCarcode has two callers, BtnSeek and TxtCarcode_Leave.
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

        mSqlstr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                ' This is a plain read with no transaction.
                mSqlstr = "Select * From Carcode Where Carcode=" & ParamName("Carcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlstr
                    .Connection = myConn
                    .Parameters.Clear()
                    AddParam("Carcode", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' Edit mode is set only when a row is found, so a later SaveData runs EditData for
                ' this code.
                If mySqldr.HasRows = True Then
                    Text = SetMode(mFormtext, "Edit")
                    ' Each Item value is an Object and is converted to text as it is assigned.
                    TxtCarcode.Text = mySqldr.Item("Carcode")
                    TxtCarbrand.Text = mySqldr.Item("Carbrand")
                    TxtCarclass.Text = mySqldr.Item("Carclass")
                    TxtCarmodel.Text = mySqldr.Item("Carmodel")
                    TxtCarcolor.Text = mySqldr.Item("Carcolor")
                    TxtCarregno.Text = mySqldr.Item("Carregno")
                End If
                mySqldr.Close()
                myConn.Close()
            End With
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' The argument "P" opens a print preview; any other value opens the report designer, and each
    ''' checks its own right.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mSqlstr As String
        Dim mDataSet As DataSet
        Dim mRepPath As String
        Dim mReport As StiReport

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' Only a connection is made here; the data adapter below builds its own select command on
        ' it.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        mReport = New StiReport
        ' The report layout file is loaded from the shared myReportPath folder.
        mRepPath = myReportPath & "\" & "Rep_carcode.mrt"
        mSqlstr = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The report gets every car record, sorted by code.
            mSqlstr = "Select * From Carcode Order By Carcode"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlstr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlstr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSqlstr, myConn)
            End Select
            mDataSet = New DataSet
            ' The table is named "Carcode" inside the DataSet, and the report data is registered
            ' under that name.
            myAdapter.Fill(mDataSet, "Carcode")
            ' An empty table stops only the preview; the designer still opens with no rows.
            If mChkprintdata = "P" Then
                If mDataSet.Tables("Carcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The script language is set first, then the layout is loaded and compiled, and only
            ' then are the report variables and the data set assigned.
            mReport.ScriptLanguage = StiReportLanguageType.VB
            mReport.Load(mRepPath)
            mReport.Compile()
            ' Company name, user name and the current title, including its mode text, are passed
            ' in as report variables.
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport("Showtitle") = Text
            mReport.RegData(mDataSet)
            If mChkprintdata = "P" Then
                mReport.Show()
            Else
                mReport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The wait cursor is reset here on every path, including exceptions.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class
