''' <summary>
''' Maintains rows of the Errorcode table. The form loads a record by its code, then inserts or
''' updates it depending on a mode kept in the window title. It can also delete the record and print
''' or design a Stimulsoft report for it. On load it applies translated captions and messages from a
''' language file, then reads the user's Permission row to disable toolbar items; each action
''' rechecks the same flags, so keyboard shortcuts obey them too. Each database routine creates a
''' fresh connection for the configured database type in shared variables, then opens, uses and
''' closes it within the one call. Brand and product codes are looked up in their own tables to fill
''' their description boxes.
''' </summary>
Public Class Frm_errorcode
    ''' <summary>
    ''' Permission flags start as "Y", so a user with no Permission row for this form can do
    ''' everything. CleckPermission overwrites them with upper-cased column values, and only an
    ''' exact "N" blocks an action.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    ''' <summary>
    ''' Base window title, captured after translation. SetMode and ChkMode build and read the
    ''' Add/Edit mode from Me.Text, so the mode always derives from this value.
    ''' </summary>
    Private mFormtext As String = ""
    ''' <summary>
    ''' Default prompt texts. Each one is kept unless the language file holds a matching MSG line
    ''' (ERR, ADD, EDT, DEL, WAN, NFD, DUP) that replaces it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' The order matters. The language file is created before it is read, and the title is captured
    ''' only after SetLanguage may have translated it. Permissions are applied before ClearText puts
    ''' the form into Add mode.
    ''' </summary>
    Private Sub Frm_errorcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text

        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Reads the form's .ns file from the Language folder next to the executable, one
    ''' comma-separated line at a time. The first field picks which control kind or message the line
    ''' applies to. If the file is missing, the designer texts and default messages stay.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If IO.File.Exists(mFileName) = False Then Exit Sub
        Using mFile As IO.StreamReader = IO.File.OpenText(mFileName)
            Dim mString, mStr As String
            Dim mStrSplit() As String
            mString = mFile.ReadLine
            Do While Not mString Is Nothing
                ' For a line such as "MSG,ADD,..." the tag is "MSG" and the second field "ADD"
                ' chooses mAddMsg as the target of the text ShowLangMSG returns.
                mStrSplit = Split(mString, ",")
                mStr = Trim(mStrSplit(0))
                If mStr = "LAB" Or mStr = "BTN" Or mStr = "CHB" Or mStr = "TOT" Or _
                   mStr = "GRB" Or mStr = "TAB" Then ShowLangText(Me, TabControl, ToolTip, mStrSplit)
                If mStr = "RBT" Then ShowLangRadio(Me, TabControl, mStrSplit)
                If mStr = "CMB" Then ShowLangCombo(Me, TabControl, mStrSplit)
                If mStr = "FRM" Then ShowLangForm(Me, mStrSplit)
                If mStr = "TST" Or mStr = "TSP" Then ShowLangToolStrip(Me, mStrSplit)
                If mStr = "MSG" Then
                    If mStrSplit(1) = "ADD" Then mAddMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    If mStrSplit(1) = "EDT" Then mEditMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    If mStrSplit(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    If mStrSplit(1) = "WAN" Then mWarningMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    If mStrSplit(1) = "DUP" Then mDupMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    If mStrSplit(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    If mStrSplit(1) = "ERR" Then mErrorMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                End If
                mString = mFile.ReadLine
                ' Reading stops at the first blank line, so anything after it is ignored. At end
                ' of file ReadLine gives Nothing, and Trim turns that into an empty string, which
                ' ends the loop the same way.
                If Trim(mString).Length = 0 Then Exit Do
            Loop
            mFile.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Looks up the Permission row for the current user code and this form's name. Only the first
    ''' row is read; if none exists, the all-"Y" defaults remain.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Permission Where Usercode=@Usercode "
            mSql = mSql & "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                ' Appending "" turns a Nothing user code into an empty string, so the parameter
                ' always has a value.
                .Parameters.AddWithValue("@Usercode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save is disabled only when both adding and editing are denied, because the
                ' single save action covers both modes.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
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
    ''' Enter and Down move focus forward with a simulated Tab, and Up moves back with Shift+Tab.
    ''' The function keys mirror the toolbar: F2 save, F3 delete, F4 clear, F5 print, F6 design, F9
    ''' close. F12 flips the Add/Edit mode held in the title.
    ''' </summary>
    Private Sub Frm_errorcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
        ElseIf (e.Control = True) And (e.KeyCode = Keys.L) Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language : f.Location = New System.Drawing.Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_errorcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled once KeyDown has already turned Enter into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form for a new entry. The title is set to Add mode, which is how SaveData later
    ''' decides to insert, and every text box is emptied.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        TxtErrorcode.Text = ""
        TxtErrdes1.Text = ""
        TxtErrdes2.Text = ""
        TxtErrdes3.Text = ""
        TxtErrdes4.Text = ""
        TxtRepairdes1.Text = ""
        TxtRepairdes2.Text = ""
        TxtRepairdes3.Text = ""
        TxtRepairdes4.Text = ""
        TxtRepairdes5.Text = ""
        TxtBrandcode.Text = ""
        TxtBranddes.Text = ""
        TxtPdcode.Text = ""
        TxtPddes.Text = ""
        TxtErrorcode.Focus()
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' Sends the save to insert or update based on the mode read from the title. The individual add
    ''' and edit flags are checked again inside AddData and EditData.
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
    ''' Inserts a new error code after a duplicate check. A code of only spaces counts as empty, but
    ''' the untrimmed text is what gets checked and stored.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        If Trim(TxtErrorcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The duplicate check and the insert share one ReadCommitted transaction, so the
            ' insert is committed only after the check finds no matching row.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From Errorcode Where Errorcode=@Errorcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue("@Errorcode", TxtErrorcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read() '*** Select results into Mysqldr
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' On a duplicate the connection closes without Commit, so nothing is written. The
                ' form keeps its contents and stays in Add mode.
                mySqldr.Close() : myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            mSql = "Insert Into Errorcode(Errorcode,Errdes1,Errdes2,Errdes3,Errdes4,Repairdes1,"
            mSql = mSql & "Repairdes2,Repairdes3,Repairdes4,Repairdes5,Brandcode,Branddes,Pdcode,Pddes)"
            mSql = mSql & " Values (@Errorcode,"
            mSql = mSql & "@Errdes1,"
            mSql = mSql & "@Errdes2,"
            mSql = mSql & "@Errdes3,"
            mSql = mSql & "@Errdes4,"
            mSql = mSql & "@Repairdes1,"
            mSql = mSql & "@Repairdes2,"
            mSql = mSql & "@Repairdes3,"
            mSql = mSql & "@Repairdes4,"
            mSql = mSql & "@Repairdes5,"
            mSql = mSql & "@Brandcode,"
            mSql = mSql & "@Branddes,"
            mSql = mSql & "@Pdcode,"
            mSql = mSql & "@Pddes)"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                ' The command still holds @Errorcode from the duplicate check, so the collection
                ' is cleared before the insert's fourteen parameters are added. They are added in
                ' the same order as the VALUES placeholders.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Errorcode", TxtErrorcode.Text)
                .Parameters.AddWithValue("@Errdes1", TxtErrdes1.Text)
                .Parameters.AddWithValue("@Errdes2", TxtErrdes2.Text)
                .Parameters.AddWithValue("@Errdes3", TxtErrdes3.Text)
                .Parameters.AddWithValue("@Errdes4", TxtErrdes4.Text)
                .Parameters.AddWithValue("@Repairdes1", TxtRepairdes1.Text)
                .Parameters.AddWithValue("@Repairdes2", TxtRepairdes2.Text)
                .Parameters.AddWithValue("@Repairdes3", TxtRepairdes3.Text)
                .Parameters.AddWithValue("@Repairdes4", TxtRepairdes4.Text)
                .Parameters.AddWithValue("@Repairdes5", TxtRepairdes5.Text)
                .Parameters.AddWithValue("@Brandcode", TxtBrandcode.Text)
                .Parameters.AddWithValue("@Branddes", TxtBranddes.Text)
                .Parameters.AddWithValue("@Pdcode", TxtPdcode.Text)
                .Parameters.AddWithValue("@Pddes", TxtPddes.Text)
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            ' When myClearText is not "Y", the fields and Add mode remain after saving. Pressing
            ' F2 again would then hit the duplicate check for the code just saved.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' Rollback sits in its own Try because the failure may have happened before the
                ' transaction existed or after it ended. The original error has already been
                ' shown.
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates every descriptive column of the row whose code matches the text box. The code itself
    ''' is only the key and is never changed here.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtErrorcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From Errorcode Where Errorcode=@Errorcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue("@Errorcode", TxtErrorcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read() '*** Select results into Mysqldr
            ' If the row no longer exists, the form switches to Add mode, so the next save inserts
            ' instead of trying to update again.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Text = SetMode(mFormtext, "Add")
                mySqldr.Close() : myConn.Close() : Exit Sub
            End If
            mySqldr.Close()

            mSql = "Update Errorcode Set "
            mSql = mSql & "Errdes1=@Errdes1,"
            mSql = mSql & "Errdes2=@Errdes2,"
            mSql = mSql & "Errdes3=@Errdes3,"
            mSql = mSql & "Errdes4=@Errdes4,"
            mSql = mSql & "Repairdes1=@Repairdes1,"
            mSql = mSql & "Repairdes2=@Repairdes2,"
            mSql = mSql & "Repairdes3=@Repairdes3,"
            mSql = mSql & "Repairdes4=@Repairdes4,"
            mSql = mSql & "Repairdes5=@Repairdes5,"
            mSql = mSql & "Brandcode=@Brandcode,"
            mSql = mSql & "Branddes=@Branddes,"
            mSql = mSql & "Pdcode=@Pdcode,"
            mSql = mSql & "Pddes=@Pddes "
            mSql = mSql & "Where Errorcode=@Errorcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Errdes1", TxtErrdes1.Text)
                .Parameters.AddWithValue("@Errdes2", TxtErrdes2.Text)
                .Parameters.AddWithValue("@Errdes3", TxtErrdes3.Text)
                .Parameters.AddWithValue("@Errdes4", TxtErrdes4.Text)
                .Parameters.AddWithValue("@Repairdes1", TxtRepairdes1.Text)
                .Parameters.AddWithValue("@Repairdes2", TxtRepairdes2.Text)
                .Parameters.AddWithValue("@Repairdes3", TxtRepairdes3.Text)
                .Parameters.AddWithValue("@Repairdes4", TxtRepairdes4.Text)
                .Parameters.AddWithValue("@Repairdes5", TxtRepairdes5.Text)
                .Parameters.AddWithValue("@Brandcode", TxtBrandcode.Text)
                .Parameters.AddWithValue("@Branddes", TxtBranddes.Text)
                .Parameters.AddWithValue("@Pdcode", TxtPdcode.Text)
                .Parameters.AddWithValue("@Pddes", TxtPddes.Text)
                ' @Errorcode is added last to match its place in the WHERE clause after all the
                ' SET placeholders. With OleDb (Access) parameters bind by position, not by name,
                ' so this order is required.
                .Parameters.AddWithValue("@Errorcode", TxtErrorcode.Text)
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            If myClearText = "Y" Then ClearText()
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
    ''' Leaving the code box loads that record if it exists and switches to Edit mode. An unknown
    ''' code leaves the typed fields and the current mode as they are.
    ''' </summary>
    Private Sub TxtErrorcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtErrorcode.Leave
        If TxtErrorcode.Text.Length > 0 Then Showerrorcode(TxtErrorcode.Text)
    End Sub
    ''' <summary>
    ''' The lookup dialog hands its choice back through the shared myFormParameterStrA. Only a
    ''' non-blank value there triggers a load.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim f As New Frm_seekerrorcode : f.Location = New System.Drawing.Point(129, 101)
        f.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then Showerrorcode(myFormParameterStrA)
    End Sub
    Private Sub BtnSeekBrandcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBrandcode.Click
        Dim f As New Frm_seekbrandcode : f.Location = New System.Drawing.Point(129, 101)
        f.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then Showbrandcode(myFormParameterStrA)
    End Sub
    Private Sub BtnSeekPdcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPdcode.Click
        Dim f As New Frm_seekpdcode : f.Location = New System.Drawing.Point(129, 101)
        f.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then Showpdcode(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Fills every field from the matching Errorcode row and sets Edit mode, so a following save
    ''' updates. When no row matches, nothing on the form changes.
    ''' </summary>
    Private Sub Showerrorcode(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Errorcode Where Errorcode=@Errorcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Errorcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read() '*** Select results into Mysqldr
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                ' The code box is rewritten with the stored value, which replaces the typed text
                ' with the database's own form of the code.
                TxtErrorcode.Text = mySqldr.Item("Errorcode")
                TxtErrdes1.Text = mySqldr.Item("Errdes1")
                TxtErrdes2.Text = mySqldr.Item("Errdes2")
                TxtErrdes3.Text = mySqldr.Item("Errdes3")
                TxtErrdes4.Text = mySqldr.Item("Errdes4")
                TxtRepairdes1.Text = mySqldr.Item("Repairdes1")
                TxtRepairdes2.Text = mySqldr.Item("Repairdes2")
                TxtRepairdes3.Text = mySqldr.Item("Repairdes3")
                TxtRepairdes4.Text = mySqldr.Item("Repairdes4")
                TxtRepairdes5.Text = mySqldr.Item("Repairdes5")
                TxtBrandcode.Text = mySqldr.Item("Brandcode")
                TxtBranddes.Text = mySqldr.Item("Branddes")
                TxtPdcode.Text = mySqldr.Item("Pdcode")
                TxtPddes.Text = mySqldr.Item("Pddes")
            End If
            mySqldr.Close() : myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub TxtBrandcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBrandcode.Leave
        If TxtBrandcode.Text <> "" Then Showbrandcode(TxtBrandcode.Text)
    End Sub
    ''' <summary>
    ''' Looks up a brand code and, if it is found, puts the stored code and its description into the
    ''' two brand boxes. An unknown code leaves both boxes untouched.
    ''' </summary>
    Private Sub Showbrandcode(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Brandcode Where Brandcode=@Brandcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Brandcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read() '*** Select results into Mysqldr
            If mySqldr.HasRows = True Then
                TxtBrandcode.Text = mySqldr.Item("Brandcode")
                TxtBranddes.Text = mySqldr.Item("Branddes")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub TxtPdcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPdcode.Leave
        If TxtPdcode.Text <> "" Then Showpdcode(TxtPdcode.Text)
    End Sub
    ''' <summary>
    ''' Same lookup as Showbrandcode, but against the Pdcode table, filling the product code and
    ''' description boxes.
    ''' </summary>
    Private Sub Showpdcode(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Pdcode Where Pdcode=@Pdcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Pdcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read() '*** Select results into Mysqldr
            If mySqldr.HasRows = True Then
                TxtPdcode.Text = mySqldr.Item("Pdcode")
                TxtPddes.Text = mySqldr.Item("Pddes")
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
        DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the row for the code in the text box inside a transaction. Whether any row actually
    ''' matched is not checked.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtErrorcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Delete From Errorcode "
            mSql = mSql & "Where Errorcode=@Errorcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue("@Errorcode", TxtErrorcode.Text)
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            ' The form is cleared after every committed delete, whatever myClearText says, so a
            ' removed record is never left shown in Edit mode.
            ClearText()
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
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" previews the report and any other value opens the report designer. Each path is gated by
    ''' its own permission flag.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
            Case DatabaseType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mRepname As String = myReportPath & "\Rep_carcode.mrt"
        Dim mSql As String = ""
        Try
            '===== เริ่มต้น Adapter, Dataset =====
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The report data is filtered to the single code in the text box. If the box is empty,
            ' the query simply returns no rows.
            mSql = "Select * From Errorcode Where Errorcode = @Errorcode Order By Errorcode"
            ' Only the adapter and its select command are built per database type. The command
            ' binds to the connection already opened above.
            Select Case myDatabasetype
                Case DatabaseType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case DatabaseType.SqlServer
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case DatabaseType.MySql
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Errorcode", TxtErrorcode.Text)
            Dim ds As New DataSet
            myAdapter.Fill(ds, "Errorcode")
            ' Only printing stops on an empty result. Design mode carries on with an empty
            ' dataset, so the layout can still be edited when no record is loaded.
            If mChkprintdata = "P" Then
                If ds.Tables("Errorcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            '=====  Report=====
            mRepname = myReportPath & "\Rep_errorcode.mrt"
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mRepname)
            mReport.Compile()
            '===== Report Parameters =====
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport.RegData(ds)
            If mChkprintdata = "P" Then
                mReport.Show()
            Else
                mReport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The wait cursor is reset here so it clears even when loading or compiling the report
            ' fails. The early not-found exit resets it on its own.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

End Class
