' Sets up the stock-code form's permission gating, keyboard shortcuts, field reset and lookup
' lists. Each database routine picks a provider from myDatabasetype, builds a new connection from
' myStrConn, runs a text query through the shared myConn, myCmd and mySqldr fields, then closes
' the connection; any exception is shown in a message box prefixed with mErrorMsg. ClearText puts
' the form back into Add mode and reloads the group, product and brand combos, whose items take
' the form "code = description". GetStgroupcode turns the selected group item back into its code.
' Because every routine replaces the shared connection and command objects, calls are meant to run
' one after another, not nested.
Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the Permission row for the current user and this form's Name and disables toolbar
    ''' buttons the row forbids. When no row matches, every button keeps its current state.
    ''' </summary>
    Private Sub CleckPermission()

        ' Values 0, 1 and 2 select OleDb, SQL Server and MySQL. Any other value leaves myConn and
        ' myCmd as they were.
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

        Dim mySQL As String = ""
        Dim myFormname As String
        myFormname = Me.Name
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' Single quotes are doubled so they stay inside the SQL literal. For example, ab'c
            ' becomes ab''c.
            mySQL = "Select * From Permission Where Usercode='" & Replace(myUserCode, "'", "''") & "' "
            mySQL &= "And Formname='" & Replace(myFormname, "'", "''") & "'"


            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read. HasRows then tells whether the query returned
            ' anything at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Flags are upper-cased, so "n" and "N" both deny. Any other value, including an
                ' empty one, leaves the matching button enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save remains usable if either adding or editing is allowed. For example, Canadd
                ' "Y" with Canedit "N" keeps it enabled.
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

                ' A denied open only closes the connection here. The form itself stays open.
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Maps navigation and function keys to form actions. It sees keys typed in child controls only
    ''' when the form's KeyPreview is on.
    ''' </summary>
    Private Sub Frm_stcode_KeyDown(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Enter and Down arrow move focus forward by simulating Tab. Up sends Shift+Tab, because
        ' "+" means Shift in SendKeys syntax.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If

        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        End If

        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        ' F2 saves, F3 deletes, F4 clears, F5 and F6 call PrintData with "P" and "D", and F9
        ' closes the form.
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

        ' F12 replaces the title with whatever SwitchMode returns for the current title.
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If

        ' The comparison binds tighter than And, so this reads as Ctrl held together with L. The
        ' form name is passed to the language dialog through myFormParameterStrA. The dialog is
        ' skipped when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                Exit Sub
            End If
            myFormParameterStrA = Me.Name
            Dim fn_lg As New Frm_language
            fn_lg.Location = New Point(129, 101)
            fn_lg.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Marks the Enter character as handled after KeyDown has already turned Enter into a Tab. This
    ''' stops controls from also acting on it.
    ''' </summary>
    Private Sub Frm_stcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets every field for entering a new record. The title is set through SetMode with "Add".
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        ' The picture is disposed before being detached so its resources are released right away,
        ' not left to garbage collection.
        If Not Stpicture.Image Is Nothing Then
            Stpicture.Image.Dispose()
            Stpicture.Image = Nothing
        End If
        mPathfile = ""

        mChkLoop = False

        TxtStcode.Text = ""
        TxtStbarcode.Text = ""
        TxtStdes.Text = ""
        TxtStname.Text = ""

        ' The group list is queried again from the database, so it reflects any codes added since
        ' the form opened.
        ShowComboStgroupcode()

        TxtMinquan.Value = 0
        TxtMaxquan.Value = 0

        ' Setting SelectedIndex to 0 requires each of these combos to hold at least one item; an
        ' empty list throws.
        ComboCuttype.SelectedIndex = 0
        ComboCosttype.SelectedIndex = 0
        TxtStdcost.Value = 0
        TxtStquan.Value = 0

        TxtStcount.Text = ""

        ComboStreducetype.SelectedIndex = 0
        TxtStreduce.Value = 0
        TxtStcolor.Text = ""
        TxtStclass.Text = ""
        TxtStmodel.Text = ""
        TxtStsize.Text = ""

        ComboSNtype.SelectedIndex = 0
        TxtStcomments.Text = ""

        ComboSttype.SelectedIndex = 0

        SetTemp()

        ' These lists are also re-read from the database on every clear, after the text fields are
        ' reset.
        ShowComboBrandcode()
        ShowComboPdcode()
        ShowComboLocationmain()
        TabControl2.SelectedTab = TabPage1

        mChkrundoc = "N"

        TxtStcode.Focus()

    End Sub

    ''' <summary>
    ''' Refills the group combo from Stgroupcode, sorted by code. If the table is empty, the list is
    ''' left empty with nothing selected.
    ''' </summary>
    Private Sub ShowComboStgroupcode()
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

        Dim mySQL As String = ""
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mySQL = "Select * From Stgroupcode Order by Stgroupcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboStgroupcode.Items.Clear()
            If mySqldr.HasRows = True Then
                While mySqldr.Read
                    ' Items are shown as code and description joined by " = ", for example "A01 =
                    ' Tools". GetStgroupcode relies on this format.
                    ComboStgroupcode.Items.Add(mySqldr.Item("Stgroupcode") + " = " + mySqldr.Item("Stgroupdes"))
                End While
                ComboStgroupcode.SelectedIndex = 0
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text before the first "=" in the selected item, or the whole text when there is
    ''' none.
    ''' </summary>
    Public Function GetStgroupcode() As String
        Dim mStr As String

        mStr = ComboStgroupcode.Text
        ' Mid$ is 1-based, and the scan runs from the second-to-last character down to position 1.
        ' Each "=" found overwrites mStr, so the leftmost one wins. For "A01 = Tools" (length 11),
        ' the "=" sits at position 5, giving Mid$(text, 1, 4) = "A01 " with its trailing space.
        For i As Integer = ComboStgroupcode.Text.Length - 1 To 1 Step -1
            If Mid$(ComboStgroupcode.Text, i, 1) = "=" Then
                mStr = Mid$(ComboStgroupcode.Text, 1, i - 1)
            End If
        Next
        Return mStr
    End Function

    ''' <summary>
    ''' Refills the product combo from Pdcode in code order, using the same connection pattern and
    ''' "code = description" item format as the group list.
    ''' </summary>
    Private Sub ShowComboPdcode()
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

        Dim mySQL As String = ""
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mySQL = "Select * From Pdcode Order by Pdcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboPdcode.Items.Clear()
            If mySqldr.HasRows = True Then
                While mySqldr.Read
                    ComboPdcode.Items.Add(mySqldr.Item("Pdcode") + " = " + mySqldr.Item("Pddes"))
                End While
                ComboPdcode.SelectedIndex = 0
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Refills the brand combo from Brandcode in the same way. The first brand is selected when any
    ''' rows exist.
    ''' </summary>
    Private Sub ShowComboBrandcode()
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

        Dim mySQL As String = ""
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mySQL = "Select * From Brandcode Order by Brandcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboBrandcode.Items.Clear()
            If mySqldr.HasRows = True Then
                While mySqldr.Read
                    ComboBrandcode.Items.Add(mySqldr.Item("Brandcode") + " = " + mySqldr.Item("Branddes"))
                End While
                ComboBrandcode.SelectedIndex = 0
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub


End Class
