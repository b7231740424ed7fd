' Maintains a brand table of code and description pairs in Access, SQL Server or MySQL, chosen by
' myDatabasetype: it loads a code into the form, adds, updates or deletes it, and previews or
' designs a report of all brands. Each database routine rebuilds the shared myConn for the
' configured provider and opens it with myStrConn; all but the report also rebuild myCmd, and each
' closes the connection before returning. Inserts, updates and deletes run inside a ReadCommitted
' transaction held in myTr. The Add or Edit mode lives in the form title: ClearText and a failed
' edit set Add, Showbrandcode sets Edit, and SaveData reads the title to choose insert or update.
' Permissions read at load gate each action and disable the matching tool strip buttons, and
' SetLanguage can replace captions and message texts from a per-form file.
Imports MySql.Data.MySqlClient

Public Class Frm_brandcode
    ''' <summary>
    ''' Permission flags default to "Y", so every action stays allowed when Permission has no row
    ''' for this user and form; CleckPermission overwrites them, and the Save, Delete, Print and
    ''' Design paths each test for "N" before acting.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"

    ''' <summary>
    ''' Holds the form caption captured at load; SetMode builds the Add or Edit title from it, and
    ''' ChkMode later reads the mode back from Me.Text, so the title itself carries the form's
    ''' current mode.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Default message texts; SetLanguage replaces each one from a matching MSG row, and mErrorMsg
    ''' is always shown with the exception message appended.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

#Region "Load"
    ''' <summary>
    ''' Order matters: the language is applied before mFormtext captures Me.Text, so the stored
    ''' caption is the translated one, and permissions are read before ClearText puts the form into
    ''' Add mode with focus on the code box.
    ''' </summary>
    Private Sub Frm_brandcode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        ClearText()
    End Sub
#End Region

#Region "Language"
    Private Sub SetLanguage()

        ' The file sits in a Language folder under the startup path and is named after the form; a
        ' missing file leaves the designer texts and default messages untouched.
        Dim mfilename As String = System.Windows.Forms.Application.StartupPath & "\Language\" & Me.Name & ".ns"

        If System.IO.File.Exists(mfilename) = False Then
            Exit Sub
        End If

        Using MyReader As System.IO.StreamReader = System.IO.File.OpenText(mfilename)

            Dim nextLine As String = MyReader.ReadLine()

            While Not (nextLine Is Nothing)
                ' Split keeps empty fields, so a line such as "MSG,DUP,text" gives Row(0) "MSG"
                ' and Row(1) "DUP"; the whole row is passed on and each helper picks the fields it
                ' needs.
                Dim Row As String() = Split(nextLine, ",")
                Dim mCode As String = Trim(Row(0))
                If mCode = "LAB" Or mCode = "BTN" Or mCode = "CHB" Or mCode = "TOT" Or mCode = "GRB" Or mCode = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, Row)
                End If
                If mCode = "RBT" Then
                    ShowLangRadio(Me, TabControl, Row)
                End If
                If mCode = "CMB" Then
                    ShowLangCombo(Me, TabControl, Row)
                End If
                If mCode = "FRM" Then
                    ShowLangForm(Me, Row)
                End If
                If mCode = "TST" Or mCode = "TSP" Then
                    ShowLangToolStrip(Me, Row)
                End If
                'MSG,ADD,ต้องการบันทึกข้อมูลนี้หรือไม่ ?
                'MSG,EDT,ต้องการแก้ไขข้อมูลนี้หรือไม่ ?
                'MSG,DEL,ต้องการลบข้อมูลนี้หรือไม่ ?
                'MSG,WAN,ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !
                'MSG,DUP,ข้อมูลซ้ำ โปรดตรวจสอบ !
                'MSG,NFD,ไม่พบข้อมูล โปรดตรวจสอบ !
                'MSG,ERR,ไม่สามารถจัดการข้อมูล เนื่องจาก  
                If mCode = "MSG" Then
                    ' The second field names which message variable is replaced; MSG rows with any
                    ' other code are ignored.
                    If Row(1) = "ADD" Then mAddMsg = ShowLangMSG(Row(1), Row)
                    If Row(1) = "EDT" Then mEditMsg = ShowLangMSG(Row(1), Row)
                    If Row(1) = "DEL" Then mDeleteMsg = ShowLangMSG(Row(1), Row)
                    If Row(1) = "WAN" Then mWarningMsg = ShowLangMSG(Row(1), Row)
                    If Row(1) = "DUP" Then mDupMsg = ShowLangMSG(Row(1), Row)
                    If Row(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(Row(1), Row)
                    If Row(1) = "ERR" Then mErrorMsg = ShowLangMSG(Row(1), Row)
                End If
                nextLine = MyReader.ReadLine()
                ' Trim of Nothing gives an empty string, so both the end of the file and the first
                ' blank line stop reading; any lines after a blank line are skipped.
                If Trim(nextLine).Length = 0 Then Exit While
            End While
            MyReader.Close()
        End Using
    End Sub

#End Region

#Region "Parameters"
    Private Function ParamName(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    ''' <summary>
    ''' Creates the parameter from whatever provider command currently sits in the shared myCmd, so
    ''' that command must be created before this is called; the name always carries "@", while
    ''' Access matches its "?" markers by position.
    ''' </summary>
    Private Sub AddParam(ByVal mName As String, ByVal mValue As Object)
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & mName
        myParam.Value = mValue
        myCmd.Parameters.Add(myParam)
    End Sub
#End Region

#Region "CleckPermission"
    ''' <summary>
    ''' Creates a fresh connection and command for the configured database type, then looks up the
    ''' Permission row for the current user code and this form name.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1 'SQL Server
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Permission Where Usercode=" & ParamName("Usercode") & " "
            mSql &= "And Formname=" & ParamName("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                AddParam("Usercode", myUserCode)
                AddParam("Formname", mFormname)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first matching row is read; if none exists, the "Y" defaults stay and no
            ' tool strip button is disabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save is disabled only when both add and edit are denied, because SaveData serves
                ' both paths; Clear, Exit and Seek are not governed here.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' On failure the flags keep their "Y" defaults and no button is disabled.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
#End Region

#Region "Control Key"
    ''' <summary>
    ''' Enter and Down move focus forward with Tab, Up moves it back with Shift+Tab; the function
    ''' keys repeat the tool strip actions, and F12 switches the mode held in the title.
    ''' </summary>
    Private Sub Frm_brandcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' Ctrl+L opens the language editor for this form, passing the form name through the shared
        ' myFormParameterStrA; it is skipped when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frmsub As New Frm_language
                frmsub.Location = New Point(129, 101)
                frmsub.ShowDialog()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Enter was already turned into Tab in KeyDown; marking its character handled stops it from
    ''' also reaching the focused control.
    ''' </summary>
    Private Sub Frm_brandcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If

    End Sub

#End Region

#Region "Clear"
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Puts the form back into Add mode and empties both fields; nothing is written to the
    ''' database.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        TxtBrandcode.Text = ""
        TxtBranddes.Text = ""
        TxtBrandcode.Focus()
    End Sub
#End Region

#Region "Save"
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' ChkMode reads the mode from the title: "A" adds a new code, any other value updates the
    ''' loaded one.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub

#End Region

#Region "AddData"
    ''' <summary>
    ''' Inserts a new brand after checking for a non-empty code, asking for confirmation and
    ''' checking for a duplicate; the duplicate check and the insert share one ReadCommitted
    ''' transaction.
    ''' </summary>
    Private Sub AddData()
        Dim mSql As String = ""
        If mCanadd = "N" Then Exit Sub
        If Trim(TxtBrandcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Choosing No leaves the fields and the mode unchanged.
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        ' Each call builds a new connection and command of the configured provider in the shared
        ' myConn and myCmd, as the other database routines do, so none of them relies on state
        ' left by another.
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'SQL Server
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From Brandcode Where Brandcode=" & ParamName("Brandcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam("Brandcode", TxtBrandcode.Text)
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            ' A duplicate shows mDupMsg and leaves without committing; the Finally block still
            ' runs on this Exit Sub and closes the connection again.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader is closed before the same connection and command run the insert.
            mySqldr.Close()

            mSql = "Insert Into Brandcode (Brandcode,Branddes)"
            mSql &= " Values (" & ParamName("Brandcode") & ","
            mSql &= ParamName("Branddes") & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                ' Parameters are added in placeholder order, Brandcode then Branddes, so the
                ' positional "?" form for Access receives the right values.
                .Parameters.Clear()
                AddParam("Brandcode", TxtBrandcode.Text)
                AddParam("Branddes", TxtBranddes.Text)
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()
            ' myClearText decides whether the form resets after a save; otherwise the saved values
            ' stay on screen and the form remains in Add mode.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The rollback is wrapped because the failure may come before BeginTransaction set
            ' myTr, leaving it with no transaction or a finished one; any error from Rollback
            ' itself is discarded.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "EditData"
    ''' <summary>
    ''' Updates the description of an existing code; the code is the key in the Where clause and is
    ''' never changed. This path runs whenever the title is not in Add mode, normally after
    ''' Showbrandcode found the record.
    ''' </summary>
    Private Sub EditData()
        Dim mSql As String = ""
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtBrandcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'SQL Server
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From Brandcode Where Brandcode=" & ParamName("Brandcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam("Brandcode", TxtBrandcode.Text)
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            ' When the code is not in the table, the form switches to Add mode, so the next Save
            ' inserts it instead.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Text = SetMode(mFormtext, "Add")
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            mSql = "Update Brandcode Set "
            mSql &= "Branddes=" & ParamName("Branddes") & " "
            mSql &= "Where Brandcode=" & ParamName("Brandcode")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' Branddes is added before Brandcode because the Set placeholder comes before the
                ' Where placeholder; swapping them would swap the values under Access's positional
                ' "?".
                AddParam("Branddes", TxtBranddes.Text)
                AddParam("Brandcode", TxtBrandcode.Text)
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            ' Unlike AddData, the connection is not closed in the Try body; the Finally block
            ' closes it.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Not-found (above) and ClearText set Add mode; otherwise the form stays in Edit mode.
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Load Data Brandcode"
    ''' <summary>
    ''' Leaving the code box with text loads that code; an unknown code leaves the typed text and
    ''' the current mode as they are.
    ''' </summary>
    Private Sub TxtBrandcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBrandcode.Leave
        If TxtBrandcode.Text.Length > 0 Then
            Showbrandcode(TxtBrandcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' The seek dialog returns the chosen code through the shared myFormParameterStrA; an empty or
    ''' blank value loads nothing.
    ''' </summary>
    Private Sub BtnSeek_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek.Click
        Dim frmsub As New Frm_seekbrandcode
        frmsub.Location = New Point(129, 101)
        frmsub.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then Showbrandcode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Looks up one code without a transaction. On a hit it switches the title to Edit mode and
    ''' copies both columns into the text boxes; on a miss the fields and mode are left unchanged.
    ''' </summary>
    Private Sub Showbrandcode(SeekCode As String)
        Dim mSql As String = ""

        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'SQL Server
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Brandcode Where Brandcode=" & ParamName("Brandcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                AddParam("Brandcode", SeekCode)
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtBrandcode.Text = mySqldr.Item("Brandcode")
                TxtBranddes.Text = mySqldr.Item("Branddes")
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Form Command Button"

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

#End Region

#Region "DeleteData"
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the code shown in the text box inside a transaction, without first checking that it
    ''' exists; when no row matches, the delete affects zero rows, still commits, and the form is
    ''' cleared as on success.
    ''' </summary>
    Private Sub DeleteData()
        Dim mSql As String = ""
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtBrandcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'SQL Server
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSql = "Delete From Brandcode "
            mSql &= "Where Brandcode=" & ParamName("Brandcode")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam("Brandcode", TxtBrandcode.Text)
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()
            ' ClearText runs after every successful delete, regardless of myClearText.
            Call ClearText()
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
#End Region

#Region "Print Data"
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" previews the report, and any other value opens the report designer; each mode is gated
    ''' by its own permission flag.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)

        Dim mSql As String = ""
        Dim myDataset As DataSet
        Dim myReport As Stimulsoft.Report.StiReport
        Dim mFileName As String

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' Only a connection is created here; the adapter below gets its own provider-specific
        ' command built around the SQL text.
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
            Case 1 'SQL Server
                myConn = New SqlClient.SqlConnection

            Case 2 'MySQL
                myConn = New MySqlConnection
        End Select
        myReport = New Stimulsoft.Report.StiReport()
        mFileName = myReportPath & "\Rep_brandcode.mrt"
        mSql = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The whole table is loaded, ordered by code, and handed to the report file
            ' Rep_brandcode.mrt under myReportPath.
            mSql = "Select * From Brandcode Order By Brandcode"
            Select Case myDatabasetype
                Case 0 'Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1 'SQL Server
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)

                Case 2 'MySQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select


            myDataset = New DataSet
            ' The DataTable is named "Argroupcode", and the row count check below reads it by that
            ' same name.
            myAdapter.Fill(myDataset, "Argroupcode")

            ' An empty table stops a preview and shows mNotFoundMsg, but the designer still opens
            ' with no rows.
            If mChkprintdata = "P" Then
                If myDataset.Tables("Argroupcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The script language is set before Load and Compile. Companyname and Printname are
            ' then filled from the shared company and user names, and the dataset is registered
            ' before Show or Design runs.
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(mFileName)
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myDataset)
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The wait cursor is reset here on every path, including errors; the early exit for an
            ' empty preview also resets it first.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
#End Region

End Class
