' Maintains the Substatuscode table, a code with its description, through a single-record form
' that adds, edits, deletes, looks up and prints rows on an OleDb, SQL Server or MySQL database
' chosen by myDatabasetype. On load the form applies its language file, reads the user's rights
' from the Permission table into the mCan flags, and starts in Add mode. The current mode is kept
' in the caption: SetMode writes it and ChkMode reads it, so SaveData inserts or updates depending
' on whether the last lookup found the code. Each database routine rebuilds the shared myConn and
' myCmd, clears the parameters before numbering new ones through AddParameter, and closes the
' connection before it returns.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports System.IO

Public Class Frm_substatuscode
    ''' <summary>
    ''' Permission flags hold "Y" or "N". They stay "Y" unless CleckPermission finds a Permission
    ''' row for this user and form. Each data routine checks its flag again, so pressing a function
    ''' key cannot bypass a disabled toolbar button.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the caption after translation, with no mode marker. SetMode builds each Add or Edit
    ''' caption from it.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' These are default message texts. MSG lines in the language file can replace each one.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_substatuscode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The order matters. The language file is applied first, so mFormtext captures the
        ' translated caption. Rights are read next, and ClearText then puts the form into Add
        ' mode.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()

        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        Dim mFilename, mLine, mType As String
        Dim mStr() As String
        ' Each form has its own translation file, named after the form and stored in the Language
        ' folder under the startup path. If the file is missing, the designer texts and the
        ' default messages stay in place.
        mFilename = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(mFilename) Then
            Exit Sub
        End If

        Using myfile As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            mLine = myfile.ReadLine
            Do Until mLine Is Nothing
                ' Each line is comma-separated. The first field is a type code that picks the
                ' helper to apply it. For MSG lines, the second field names which message variable
                ' receives the text.
                mStr = Split(mLine, ",")
                mType = Trim(mStr(0))
                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" _
                Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mStr)
                End If

                If mType = "RBT" Then
                    ShowLangRadio(Me, TabControl, mStr)
                End If

                If mType = "CMB" Then
                    ShowLangCombo(Me, TabControl, mStr)
                End If

                If mType = "FRM" Then
                    ShowLangForm(Me, mStr)
                End If

                If mType = "TST" Or mType = "TSP" Then
                    ShowLangToolStrip(Me, mStr)
                End If

                If mType = "MSG" Then
                    If mStr(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mStr(1), mStr)
                    End If
                    If mStr(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mStr(1), mStr)
                    End If
                    If mStr(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mStr(1), mStr)
                    End If
                    If mStr(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mStr(1), mStr)
                    End If
                    If mStr(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mStr(1), mStr)
                    End If
                    If mStr(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mStr(1), mStr)
                    End If
                    If mStr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mStr(1), mStr)
                    End If
                End If

                mLine = myfile.ReadLine
                ' Reading stops at the first blank line as well as at end of file. At end of file,
                ' ReadLine returns Nothing and VB's Trim turns that into an empty string, so this
                ' single test ends the loop in both cases.
                If Trim(mLine).Length = 0 Then Exit Do
            Loop
            myfile.Close()
        End Using
    End Sub

    Private Function AddParameter(ByVal mValue As Object) As String
        Dim mParamName As String = "@p" & CStr(myCmd.Parameters.Count)
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = mParamName
        mParam.Value = mValue
        myCmd.Parameters.Add(mParam)
        ' OleDb binds parameters by position with "?" and ignores names, so the order of the calls
        ' is the only thing that matches values to placeholders.
        If myDatabasetype = 0 Then Return "?"
        Return mParamName
    End Function

    ''' <summary>
    ''' Reads this user's rights for this form and disables the toolbar buttons the user may not
    ''' use. If no row is found, every right stays "Y". Values are uppercased, so a stored "n" also
    ''' counts as "N".
    ''' </summary>
    Private Sub CleckPermission()
        ' Type 0 uses OleDb, 1 uses SQL Server and 2 uses MySQL. The other database routines
        ' repeat this choice so that myConn and myCmd always match the configured provider.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myCmd.Parameters.Clear()
            ' The user code is bound as the first parameter and the form name as the second.
            mSql = "Select * From Permission Where Usercode=" & AddParameter(myUserCode) & " "
            mSql = mSql & "And Formname=" & AddParameter(mFormname)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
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

                ' Save stays enabled while either right remains, because SaveData may lead to an
                ' insert or an update.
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
    ''' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab. The
    ''' function keys duplicate the toolbar: F2 save, F3 delete, F4 clear, F5 print, F6 design, F9
    ''' close, and F12 toggles the caption mode.
    ''' </summary>
    Private Sub Frm_substatuscode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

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
            Me.Text = SwitchMode(Me.Text)
        End If

        ' Ctrl+L opens the language editor for this form, passing the form name through the shared
        ' myFormParameterStrA. The editor does not open when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim form As New Frm_language
                form.Location = New Point(129, 101)
                form.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_substatuscode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, since KeyDown has already turned that key into a
        ' Tab.
        If Asc(e.KeyChar) = 13 Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to Add mode with empty fields, then puts the cursor in the code box for the
    ''' next entry.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        TxtSubstatuscode.Text = ""
        TxtSubstatusdes.Text = ""

        TxtSubstatuscode.Focus()
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' When both rights are "N" nothing happens. Otherwise the caption mode decides the action:
        ' "A" inserts a new row, and any other mode updates an existing one.
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If

        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

    Private Sub AddData()
        ' A code made only of spaces counts as empty. The user is then warned, and nothing is sent
        ' to the database.
        If mCanadd = "N" Then Exit Sub
        If Trim(TxtSubstatuscode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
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
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The duplicate check and the insert run in one ReadCommitted transaction on the same
            ' connection and command.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            myCmd.Parameters.Clear()
            ' If the code already exists, the duplicate message is shown and the routine stops
            ' before inserting, so a code appears at most once through this form.
            mSql = "Select * From  Substatuscode Where Substatuscode=" & AddParameter(TxtSubstatuscode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()

                Exit Sub
            End If
            mySqldr.Close()

            '--------------------------------
            myCmd.Parameters.Clear()
            ' The code is bound as @p0 (or the first "?") and the description as @p1.
            mSql = "Insert Into Substatuscode (Substatuscode,Substatusdes) "
            mSql = mSql & "Values (" & AddParameter(TxtSubstatuscode.Text) & ","
            mSql = mSql & AddParameter(TxtSubstatusdes.Text) & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' After a successful insert, the fields are cleared only when the shared myClearText
            ' setting is "Y". Otherwise the entered values stay on screen.
            myTr.Commit()
            myConn.Close()

            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Errors from Rollback are swallowed, for example when the transaction was never
            ' begun. The Finally block still closes the connection.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Updates only the description of an existing code. The code itself is the key in the Where
    ''' clause and is never changed here.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtSubstatuscode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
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
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            myCmd.Parameters.Clear()
            mSql = "Select * From  Substatuscode Where Substatuscode=" & AddParameter(TxtSubstatuscode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            ' If the code is missing, for example because it was deleted elsewhere after lookup,
            ' the form switches to Add mode so the next save inserts it instead.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Text = SetMode(mFormtext, "Add")

                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            '--------------------------------
            myCmd.Parameters.Clear()
            mSql = "Update Substatuscode Set "
            ' The description is bound first and the code second, matching the order of the
            ' placeholders in the text.
            mSql = mSql & "Substatusdes=" & AddParameter(TxtSubstatusdes.Text) & " "
            mSql = mSql & "Where Substatuscode=" & AddParameter(TxtSubstatuscode.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()

            If myClearText = "Y" Then
                ClearText()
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

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the row whose code is in the code box. It checks first that the row exists, and both
    ''' steps run inside one transaction.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtSubstatuscode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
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
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            myCmd.Parameters.Clear()
            mSql = "Select * From  Substatuscode Where Substatuscode=" & AddParameter(TxtSubstatuscode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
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

            '--------------------------------
            myCmd.Parameters.Clear()
            mSql = "Delete From Substatuscode "
            mSql = mSql & "Where Substatuscode=" & AddParameter(TxtSubstatuscode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()

            ' A successful delete always clears the form, whatever myClearText is set to, because
            ' the record shown no longer exists.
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

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaving the code box loads the matching record, if one exists. A match switches the form to
    ''' Edit mode. With no match, the form keeps its mode and the typed text.
    ''' </summary>
    Private Sub TxtSubstatuscode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSubstatuscode.Leave
        If TxtSubstatuscode.Text.Length > 0 Then
            ShowSubstatuscode(TxtSubstatuscode.Text)
        End If
    End Sub

    ''' <summary>
    ''' The seek dialog returns the chosen code through the shared myFormParameterStrA. An empty or
    ''' blank value means nothing was picked.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim myform As New Frm_seeksubstatuscode
        myform.Location = New Point(129, 101)
        myform.ShowDialog(Me)

        If Trim(myFormParameterStrA).Length > 0 Then
            ShowSubstatuscode(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Looks up one code. If it is found, the form fills both boxes and switches to Edit mode. If
    ''' not, it leaves the fields and mode unchanged. Any database error is shown, and the
    ''' connection is closed.
    ''' </summary>
    Private Sub ShowSubstatuscode(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myCmd.Parameters.Clear()
            mSql = "Select * From Substatuscode Where Substatuscode=" & AddParameter(SeekCode)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                ' The stored code replaces the typed one, so the box shows exactly what the
                ' database holds.
                TxtSubstatuscode.Text = mySqldr.Item("Substatuscode")
                TxtSubstatusdes.Text = mySqldr.Item("Substatusdes")
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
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
    ''' "P" previews the report and any other value opens the report designer. Each action requires
    ''' its own right.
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
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlClient.MySqlConnection
        End Select

        Dim report As New StiReport
        ' The report layout is loaded from the shared report folder under a fixed file name.
        Dim mReportPath As String = myReportPath & "\Rep_substatuscode.mrt"
        Dim mSql As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The report lists all rows sorted by code, not just the record on screen. Its data
            ' goes through a data adapter rather than myCmd.
            mSql = "Select * From Substatuscode Order By Substatuscode"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
            End Select

            Dim ds As New DataSet
            myAdapter.Fill(ds, "Substatuscode")
            ' Only printing stops on an empty table. The designer still opens so the layout can be
            ' edited with no data.
            If mChkprintdata = "P" Then
                If ds.Tables("Substatuscode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()

                    Exit Sub
                End If
            End If

            report.ScriptLanguage = StiReportLanguageType.VB
            report.Load(mReportPath)
            ' The report is compiled before its Companyname and Printname variables are set.
            report.Compile()
            report("Companyname") = myCompanyName
            report("Printname") = myUserName

            ' The DataSet is registered with its table named Substatuscode, the name the layout
            ' uses to find its data.
            report.RegData(ds)
            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

End Class
