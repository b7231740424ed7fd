' Maintains a table of location codes (each a code and a description) through one form that adds,
' edits, deletes, looks up and prints records. On load the form applies language text, reads the
' user's permissions and starts in Add mode. The current mode is kept in the form caption: SetMode
' writes it, and ChkMode reads it back when saving to choose between insert and update. Each
' database operation recreates the shared myConn/myCmd objects for the configured database type,
' opens a fresh connection, and closes it on every exit path. Keys F2 to F6 and F9 repeat the
' toolbar actions.
Imports System.IO

Public Class Frm_locationcode

    ''' <summary>
    ''' Permission flags start at "Y" so every action is allowed unless CleckPermission finds a
    ''' Permission row for this user and form. Only the exact value "N" blocks an action, and the
    ''' values are upper-cased when loaded, so "n" also blocks.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' These are the default dialog texts; SetLanguage replaces each one when the language file has
    ''' a matching MSG entry.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' The order matters here. The language file is applied before mFormtext is captured, so the
    ''' base caption used for the Add/Edit mode text is the translated one. ClearText runs last,
    ''' after mFormtext is set, because it builds the caption from it.
    ''' </summary>
    Private Sub Frm_locationcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myModule.CreateLanguageFileNoGrid(Me, Me.TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Reads the form's comma-separated language file line by line, with the first field as a type
    ''' tag. It returns quietly if the file is missing, so the designer texts and default messages
    ''' stay in place.
    ''' </summary>
    Private Sub SetLanguage()
        Dim strFile As String
        strFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(strFile) Then
            Exit Sub
        End If
        Dim mText As String
        Dim myString() As String
        Dim LType As String

        Using objReader As IO.StreamReader = IO.File.OpenText(strFile)
            mText = objReader.ReadLine()
            Do While Not mText Is Nothing
                myString = Split(mText, ",")
                LType = Trim(myString(0))
                ' Each tag is routed to the myModule helper for that kind of control. Lines with
                ' an unknown tag are ignored.
                If LType = "LAB" Or LType = "BTN" Or LType = "CHB" Or LType = "TOT" Or LType = "GRB" Or LType = "TAB" Then
                    Call myModule.ShowLangText(Me, Me.TabControl, Me.ToolTip, myString)
                End If
                If LType = "RBT" Then
                    Call myModule.ShowLangRadio(Me, Me.TabControl, myString)
                End If
                If LType = "CMB" Then
                    Call myModule.ShowLangCombo(Me, Me.TabControl, myString)
                End If
                If LType = "FRM" Then
                    Call myModule.ShowLangForm(Me, myString)
                End If
                If LType = "TST" Or LType = "TSP" Then
                    Call myModule.ShowLangToolStrip(Me, myString)
                End If
                ' For MSG lines the second field selects which message variable to replace, for
                ' example a line whose second field is DEL sets mDeleteMsg. Unknown keys leave all
                ' messages unchanged.
                If LType = "MSG" Then
                    If myString(1) = "ADD" Then mAddMsg = myModule.ShowLangMSG(myString(1), myString)
                    If myString(1) = "EDT" Then mEditMsg = myModule.ShowLangMSG(myString(1), myString)
                    If myString(1) = "DEL" Then mDeleteMsg = myModule.ShowLangMSG(myString(1), myString)
                    If myString(1) = "WAN" Then mWarningMsg = myModule.ShowLangMSG(myString(1), myString)
                    If myString(1) = "DUP" Then mDupMsg = myModule.ShowLangMSG(myString(1), myString)
                    If myString(1) = "NFD" Then mNotFoundMsg = myModule.ShowLangMSG(myString(1), myString)
                    If myString(1) = "ERR" Then mErrorMsg = myModule.ShowLangMSG(myString(1), myString)
                End If
                mText = objReader.ReadLine()
                ' Reading stops at the first blank line and also at end of file, because VB's Trim
                ' returns an empty string for Nothing.
                If Trim(mText).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Loads this user's permission row for this form and disables toolbar buttons to match. If no
    ''' row exists, the "Y" defaults stay in place and nothing is disabled. Any database error is
    ''' shown, and the connection is closed.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myModule.myDatabasetype
            Case 0 'MsAccess
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim sql As String = ""
        Dim mFormName As String
        mFormName = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            sql = "Select * From Permission Where Usercode=@Usercode "
            sql = sql & "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormName)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. HasRows is then used to tell whether any row
            ' came back.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled if either add or edit is allowed, because one button serves
                ' both modes. AddData and EditData each check their own flag again.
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
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab to move back. The
    ''' function keys run the same routines as the toolbar buttons, so those routines still apply
    ''' their permission checks when reached from the keyboard.
    ''' </summary>
    Private Sub Frm_locationcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = myModule.SwitchMode(Me.Text)
        ElseIf e.Control = True And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim mForm As New Frm_language
            mForm.Location = New Point(129, 101)
            mForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Marks Enter as handled after KeyDown has already turned it into a Tab, so the character is
    ''' not processed further.
    ''' </summary>
    Private Sub Frm_locationcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to Add mode with empty fields and the cursor in the code box, ready for a
    ''' new record.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = myModule.SetMode(mFormtext, "Add")
        Me.TxtLocationcode.Text = ""
        Me.TxtLocationdes.Text = ""
        Me.TxtLocationcode.Focus()
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    ''' <summary>
    ''' Chooses insert or update from the mode stored in the caption. Loading an existing code
    ''' switches the caption to Edit, so saving after a lookup updates that record instead of
    ''' inserting a new one.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If myModule.ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub

    ''' <summary>
    ''' Inserts a new code after three checks: the user has add permission, the code is not blank,
    ''' and the user confirms. The duplicate check and the insert run in one transaction on the same
    ''' connection. A code that already exists shows mDupMsg and inserts nothing.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        If Trim(Me.TxtLocationcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Select Case myModule.myDatabasetype
            Case 0 'MsAccess
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim sql As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' ReadCommitted transaction shared by the existence check and the write, so both
            ' statements run as one unit that is either committed or rolled back.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            sql = "Select * From Locationcode Where Locationcode=@Locationcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Locationcode", Me.TxtLocationcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' The reader must be closed before the insert runs on the same connection. On the
            ' duplicate path it is closed, and the Finally block still closes the connection.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            sql = "Insert Into Locationcode (Locationcode,Locationdes)"
            sql = sql & " Values (@Locationcode,"
            sql = sql & "@Locationdes)"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Locationcode", Me.TxtLocationcode.Text)
                .Parameters.AddWithValue("@Locationdes", Me.TxtLocationdes.Text)
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()
            ' Whether the fields are cleared after a successful save depends on the global
            ' myClearText setting. When it is not "Y", the entered values stay on screen.
            If myModule.myClearText = "Y" Then
                Call ClearText()
            End If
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
    ''' <summary>
    ''' Updates the description of an existing code after checking edit permission, a non-blank code
    ''' and user confirmation. The existence check and the update share one transaction.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If Trim(Me.TxtLocationcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Select Case myModule.myDatabasetype
            Case 0 'MsAccess
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim sql As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            sql = "Select * From Locationcode Where Locationcode=@Locationcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Locationcode", Me.TxtLocationcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' If the code was deleted or changed since it was loaded, the caption is switched back
            ' to Add. The next save then inserts the code rather than trying the update again.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Text = myModule.SetMode(mFormtext, "Add")
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            ' Only the description changes. The code is the lookup key in the Where clause, so an
            ' existing code cannot be renamed here. Parameters are added in the order they appear
            ' in the SQL, which matters for the positional OleDb provider.
            sql = "Update Locationcode Set "
            sql = sql & "Locationdes=@Locationdes "
            sql = sql & "Where Locationcode=@Locationcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Locationdes", Me.TxtLocationdes.Text)
                .Parameters.AddWithValue("@Locationcode", Me.TxtLocationcode.Text)
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            If myModule.myClearText = "Y" Then
                Call ClearText()
            End If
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
    ''' Leaving a non-empty code box looks the code up. If it exists, the form switches to Edit mode
    ''' with its description loaded. If not, the fields and mode stay as they are, so a new code
    ''' typed in Add mode is then inserted.
    ''' </summary>
    Private Sub TxtLocationcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLocationcode.Leave
        If Me.TxtLocationcode.Text.Length > 0 Then
            Call ShowLocationcode(Me.TxtLocationcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog and reads the chosen code from the shared myFormParameterStrA after
    ''' the dialog closes. A blank value, for example when nothing was chosen, loads nothing.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim myForm As New Frm_seeklocationcode
        myForm.Location = New Point(129, 101)
        myForm.ShowDialog(Me)

        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowLocationcode(myFormParameterStrA)
        End If

    End Sub
    ''' <summary>
    ''' Fetches one code and, if found, fills both text boxes and sets the caption to Edit. An empty
    ''' SeekCode returns at once without opening a connection.
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myModule.myDatabasetype
            Case 0 'MsAccess
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim sql As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Locationcode Where Locationcode=@Locationcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' A missing code leaves the text boxes and the mode unchanged.
            If mySqldr.HasRows = True Then
                Me.Text = myModule.SetMode(mFormtext, "Edit")
                Me.TxtLocationcode.Text = mySqldr.Item("Locationcode")
                Me.TxtLocationdes.Text = mySqldr.Item("Locationdes")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the current code after checking delete permission, a non-blank code and user
    ''' confirmation. The existence check and the delete share one transaction. A missing code shows
    ''' mNotFoundMsg and deletes nothing.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If Trim(Me.TxtLocationcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Select Case myModule.myDatabasetype
            Case 0 'MsAccess
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim sql As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            sql = "Select * From Locationcode " & " Where Locationcode=@Locationcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Locationcode", Me.TxtLocationcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            sql = "Delete From Locationcode "
            sql = sql & "Where Locationcode=@Locationcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Locationcode", Me.TxtLocationcode.Text)
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()
            ' Unlike add and edit, a successful delete always clears the form, whatever
            ' myClearText is set to, so the deleted code is not left on screen in Edit mode.
            Call ClearText()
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

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" previews the report and any other value opens the report designer. Each is gated by its
    ''' own permission flag, mCanprint or mCandesign. All location codes are loaded in code order
    ''' and bound to the report file Rep_locationcode.mrt in myReportPath.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim DsReport As DataSet
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myModule.myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim RptName As String
        Dim rpt As New Stimulsoft.Report.StiReport

        RptName = myModule.myReportPath & "\Rep_locationcode.mrt"
        Dim mSql As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Locationcode Order By Locationcode"
            ' A data adapter of the matching provider type is built for the same connection. Fill
            ' returns the rows as a table named Locationcode, which the empty check below looks up
            ' by that name.
            Select Case myModule.myDatabasetype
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
            DsReport = New DataSet
            myAdapter.Fill(DsReport, "Locationcode")

            ' The no-data check applies only to preview, so the designer still opens on an empty
            ' table.
            If mChkprintdata = "P" Then ' print ready
                If DsReport.Tables("Locationcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The report is loaded and compiled before the Companyname and Printname variables are
            ' set. The dataset is then registered so the report reads the filled rows.
            rpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            rpt.Load(RptName)
            rpt.Compile()
            rpt("Companyname") = myCompanyName
            rpt("Printname") = myUserName
            rpt.RegData(DsReport)

            ' Show opens a preview window and Design opens the editor; both receive the same data
            ' and variables.
            If mChkprintdata = "P" Then
                rpt.Show()
            Else
                rpt.Design()
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The wait cursor is restored and the connection closed on every path, including
            ' errors raised while loading or compiling the report.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

End Class
