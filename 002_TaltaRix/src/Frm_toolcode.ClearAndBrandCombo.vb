' Handles keyboard shortcuts, permission checks and the reset of the tool-code entry form, and
' fills the brand selector from the database. Each data method picks the Access (OleDb), SQL
' Server or MySQL classes from myDatabasetype and keeps the connection, command, adapter and
' reader in shared fields. It opens a fresh connection from myStrConn and closes it before
' returning, also on error. ClearText drives a reset: it restores the form's text and controls,
' then calls SetTemp to rebind the three detail grids and ShowComboBrandcode to reload brands.
' GetBrandcode later recovers the code part of the chosen "code = description" item.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_toolcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter and Down both act as Tab and Up as Shift+Tab, giving keyboard field navigation. The
    ''' function keys then call the toolbar actions, with F5 and F6 passing "P" and "D" to PrintData
    ''' and F12 replacing the caption with the result of SwitchMode.
    ''' </summary>
    Private Sub Frm_toolcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}") '同時按shift+tab組合鍵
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
            Text = SwitchMode(Text)
        End If
        ' Ctrl+L opens the language dialog modally unless myVersion is "SS". The form's own name
        ' is placed in myFormParameterStrA before the dialog opens.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FrmLanguage As Frm_language
                FrmLanguage = New Frm_language()
                FrmLanguage.Location = New Point(129, 101)
                FrmLanguage.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so marking the carriage-return character
    ''' handled keeps it from also reaching the focused control.
    ''' </summary>
    Private Sub Frm_toolcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads this user's row for this form from Permission and disables each toolbar button whose
    ''' flag is "N". Flags are upper-cased first, so "n" counts too. Any other value, or no matching
    ''' row, leaves the buttons as they are.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'MSSQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim Sqlstr As String = ""
        Dim myFormName As String = Me.Name
        Dim myOleDbDataReader As OleDbDataReader
        Dim mySqlDataReader As SqlDataReader
        Dim myMySqlDataReader As MySqlDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'Permission
            Sqlstr = "Select * From Permission Where Usercode=@Usercode "
            Sqlstr = Sqlstr & "And Formname=@Formname"

            ' OleDb binds parameters by position rather than by name, so for Access the
            ' AddWithValue calls must stay in the same order as @Usercode and @Formname in the
            ' query text.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sqlstr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormName)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read, and HasRows tells whether any row came back at
            ' all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save is disabled only when adding and editing are both refused; either right on
                ' its own keeps it usable.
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

                If mCanopen = "N" Then myConn.Close()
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

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form to add mode. The picture's image is disposed before being dropped so its
    ''' resources are freed. Setting SelectedIndex 0 needs both combos to hold at least one item.
    ''' After the fields are emptied, the first tab is shown, the grids and the brand and location
    ''' combos are reloaded, mChkrundoc becomes "N", and focus returns to the tool code box.
    ''' </summary>
    Private Sub ClearText()
        Text = SetMode(mFormtext, "Add")
        If ToolPicture.Image IsNot Nothing Then
            ToolPicture.Image.Dispose()
            ToolPicture.Image = Nothing
        End If
        mChkLoop = False
        TxtToolcode.Text = ""
        TxtTooldes.Text = ""
        TxtToolname.Text = ""
        ComboCuttype.SelectedIndex = 0
        TxtToolquan.Value = 0
        TxtToolcount.Text = ""
        TxtToolcolor.Text = ""
        TxtToolmodel.Text = ""
        TxtToolclass.Text = ""
        TxtToolsize.Text = ""
        ComboToolsntype.SelectedIndex = 0
        TxtToolcomments.Text = ""

        TabControl2.SelectedTab = TabPage1
        SetTemp()
        ShowComboBrandcode()
        ShowComboLocationmain()
        mChkrundoc = "N"
        TxtToolcode.Focus()
    End Sub

    ''' <summary>
    ''' Binds the count, location and serial-number grids to their tables filtered on Toolcode
    ''' 'Blank', which gives each grid its table's columns. It then seeds starting rows with default
    ''' values, using one open connection for all three fills.
    ''' </summary>
    Private Sub SetTemp()
        mChkLoop = False
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDbConnection
            Case 1 'MSSQL
                myConn = New SqlConnection
            Case 2 'MYSQL
                myConn = New MySqlConnection
        End Select

        Dim Sqlstr As String = ""
        Dim Sqlcount As Integer
        Dim myDataSet As DataSet

        Sqlstr = "Select * From Toolcodecount Where Toolcode='Blank'"
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0 'Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(Sqlstr, myConn)
                Case 1 'MSSQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(Sqlstr, myConn)
                Case 2 'MYSQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(Sqlstr, myConn)
            End Select

            myDataSet = New DataSet
            myAdapter.Fill(myDataSet, "Toolcodecount")
            GridControl.DataSource = myDataSet.Tables("Toolcodecount")

            ' Runs twice, adding rows with Toolitem "0" and then "1", an empty Usecount and zero
            ' Toolcut and Cost, and moving focus back to the top each time. The row that has focus
            ' afterwards is deleted, so one added row is gone before editing starts.
            For Sqlcount = 0 To 1
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), CStr(Sqlcount))
                GridView.SetFocusedRowCellValue(GridView.Columns("Usecount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0)
                GridView.MoveFirst()
            Next
            GridView.DeleteRow(GridView.FocusedRowHandle)
            GridView.MoveFirst()

            'Locationcode
            Sqlstr = "Select * From Toolcodelocation Where Toolcode='Blank'"
            Select Case myDatabasetype
                Case 0 'Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(Sqlstr, myConn)
                Case 1 'MSSQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(Sqlstr, myConn)
                Case 2 'MYSQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(Sqlstr, myConn)
            End Select

            myDataSet = New DataSet
            myAdapter.Fill(myDataSet, "Toolcodelocation")
            GridControlLocation.DataSource = myDataSet.Tables("Toolcodelocation")

            ' Location rows start with an empty Locationcode and quantity 0. Unlike the count
            ' grid, this loop does not move to the first row, so the row deleted is the one
            ' focused after the second add.
            For Sqlcount = 0 To 1
                GridViewLocation.AddNewRow()
                GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("Locationcode"), "")
                GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("Locationquan"), 0)
            Next
            GridViewLocation.DeleteRow(GridViewLocation.FocusedRowHandle)
            GridViewLocation.MoveFirst()

            Sqlstr = "Select * From ToolcodeSN Where Toolcode='Blank'"
            Select Case myDatabasetype
                Case 0 'Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(Sqlstr, myConn)
                Case 1 'MSSQL
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(Sqlstr, myConn)
                Case 2 'MYSQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(Sqlstr, myConn)
            End Select

            myDataSet = New DataSet
            myAdapter.Fill(myDataSet, "ToolcodeSN")
            GridControlSN.DataSource = myDataSet.Tables("ToolcodeSN")

            For Sqlcount = 0 To 1
                GridViewSN.AddNewRow()
                GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("Locationcode"), "")
                GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SN"), "")
                ' New serial-number rows start with status "Y".
                GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNstatus"), "Y")
            Next
            GridViewSN.DeleteRow(GridViewSN.FocusedRowHandle)
            GridViewSN.MoveFirst()

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fills ComboBrandcode with one "Brandcode = Branddes" item per row, sorted by code. The list
    ''' is cleared first, so reloading does not duplicate entries. The first item is selected only
    ''' when rows exist; otherwise the combo stays empty with nothing selected.
    ''' </summary>
    Private Sub ShowComboBrandcode()
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'MSSQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim Sqlstr As String = ""
        Dim myOleDbDataReader As OleDbDataReader
        Dim mySqlDataReader As SqlDataReader
        Dim myMySqlDataReader As MySqlDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Sqlstr = "Select * From Brandcode Order by Brandcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboBrandcode.Items.Clear()
            If mySqldr.HasRows = True Then
                Do While mySqldr.Read
                    ComboBrandcode.Items.Add(mySqldr.Item("Brandcode") + " = " + mySqldr.Item("Branddes"))
                Loop
                ComboBrandcode.SelectedIndex = 0
            End If

            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Scans the combo text from its second-to-last character down to the first and returns the
    ''' text before an "=". Each match overwrites the result, so the leftmost "=" wins. For "AB =
    ''' Acme" (length 9) the scan starts at 8, finds "=" at 4 and returns Mid(text, 1, 3), which is
    ''' "AB " with its trailing space. Without an "=" the whole text is returned, and empty text
    ''' gives mySpace -1, skipping the loop.
    ''' </summary>
    Public Function GetBrandcode() As String
        Dim mySpace As Integer = ComboBrandcode.Text.Length - 1
        GetBrandcode = ComboBrandcode.Text
        Do While mySpace > 0
            If Mid(ComboBrandcode.Text, mySpace, 1) = "=" Then
                GetBrandcode = Mid(ComboBrandcode.Text, 1, mySpace - 1)
            End If
            mySpace -= 1
        Loop
    End Function

End Class
