' Implements a lookup dialog that searches the Apcode table and hands back the chosen Apcode to
' the caller through the shared myFormParameterStrA. On load it applies language text, fills the
' group combo from Apgroupcode, clears the returned value and, when mySeekauto is "Y", runs the
' search at once. SeekData builds the query from the checked radio button, the search text and the
' selected group, then binds the result to the grid. Double-clicking a row stores its Apcode and
' closes the form. The database kind in myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL) picks the
' connection, command and adapter classes.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Public Class Frm_seekapcode
    ''' <summary>
    ''' Prefix put in front of every exception message this form shows; an "MSG,ERR" line in the
    ''' language file replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekapcode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        Call ClearText()
        ' Cleared so that closing the form without double-clicking a row hands back an empty code.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then Call SeekData()
    End Sub
    Sub SetLanguage()
        ' The language file holds comma-separated lines; the first field names the control kind
        ' and picks which helper applies that line.
        Dim mFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If IO.File.Exists(mFileName) = False Then Exit Sub
        Using myStream As IO.StreamReader = IO.File.OpenText(mFileName)
            Dim myLine As String = myStream.ReadLine
            While Not myLine Is Nothing
                Dim myAryLine() As String = Split(myLine, ",")
                Dim mControl As String = Trim(myAryLine(0))
                If mControl = "LAB" Or mControl = "BTN" Or mControl = "CHB" Or mControl = "TOT" Or mControl = "GRB" Or mControl = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, myAryLine)
                End If
                If mControl = "RBT" Then Call ShowLangRadio(Me, TabControl, myAryLine)
                If mControl = "CMB" Then Call ShowLangCombo(Me, TabControl, myAryLine)
                If mControl = "FRM" Then Call ShowLangForm(Me, myAryLine)
                If mControl = "TST" Or mControl = "TSP" Then Call ShowLangToolStrip(Me, myAryLine)
                If mControl = "GRD" Then Call ShowLangGrid(Me, GridView, myAryLine)
                If mControl = "MSG" Then
                    If myAryLine(1) = "ERR" Then mErrorMsg = ShowLangMSG(myAryLine(1), myAryLine)
                End If
                myLine = myStream.ReadLine
                ' Reading stops at the first blank line, so any lines after it are ignored.
                If Trim(myLine).Length = 0 Then Exit While
            End While
            myStream.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Pulls the group code out of a combo entry of the form "code = description" by cutting just
    ''' before " =". The loop runs backward and overwrites, so the leftmost "=" wins: for "A01 =
    ''' Local", "=" is at 5 and Mid(text,1,3) gives "A01". Text with no "=", such as "ALL", gives
    ''' "".
    ''' </summary>
    Public Function GetApgroupcode() As String
        Dim i As Integer = 0
        GetApgroupcode = ""
        For i = ComboApgroupcode.Text.Length - 1 To 1 Step -1
            If Mid(ComboApgroupcode.Text, i, 1) = "=" Then GetApgroupcode = Mid(ComboApgroupcode.Text, 1, i - 2)
        Next
    End Function
    Private Sub BtnSeek_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub
    Private Sub SeekData()
        ' -------------------------------
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select
        '+++++++++++++++++++++++++++
        Dim mstrSQL As String = ""
        Dim mSeekText As String = TxtSeek.Text
        ' MySQL also treats backslash as an escape inside string literals, so it is doubled there;
        ' single quotes are doubled for every database kind.
        If myDatabasetype = 2 Then mSeekText = mSeekText.Replace("\", "\\")
        mSeekText = mSeekText.Replace("'", "''")
        If RadioButton1.Checked = True Then mstrSQL = "Select * From Apcode Where Apname Like '%" & mSeekText & "%' "
        If RadioButton2.Checked = True Then mstrSQL = "Select * From Apcode Where Apcode Like '%" & mSeekText & "%' "
        If RadioButton3.Checked = True Then mstrSQL = "Select * From Apcode Where Apcallname Like '%" & mSeekText & "%' "
        If RadioButton4.Checked = True Then
            mstrSQL = "Select * From Apcode Where (Apaddr1 Like '%" & mSeekText & "%' or Apaddr2 Like '%" & mSeekText & _
                                        "%' or Apdocaddr1 Like '%" & mSeekText & "%' or Apdocaddr2 Like '%" & mSeekText & "%') "
        End If
        ' Index 0 is the "ALL" entry added by SetApgroupcode, which adds no group filter. The
        ' appended "And" relies on the radio button's query already ending in a Where clause.
        If ComboApgroupcode.SelectedIndex <> 0 Then
            mstrSQL = mstrSQL & "And Apgroupcode='" & GetApgroupcode().Replace("'", "''") & "' "
        End If
        mstrSQL = mstrSQL & "Order By Apcode"
        Dim myDs As DataSet
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            '+++++++++++++++++++++++++++++++++
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mstrSQL, CType(myConn, OleDb.OleDbConnection))
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mstrSQL, CType(myConn, SqlClient.SqlConnection))
                Case 2 : myAdapter = New MySqlDataAdapter : myAdapter.SelectCommand = New MySqlCommand(mstrSQL, CType(myConn, MySqlConnection))
            End Select
            '++++++++++++++++++++++++++++++++
            myDs = New DataSet
            ' The result is filled into a table named "Apcode", and that table becomes the grid's
            ' data source, replacing the earlier result.
            myAdapter.Fill(myDs, "Apcode")
            Me.GridControl.DataSource = myDs.Tables("Apcode")
            '--------------------
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        ' Reloads the group list, which also resets the combo to "ALL".
        Call SetApgroupcode()
        TxtSeek.Focus()
    End Sub
    Private Sub SetApgroupcode()
        Dim mstrSQL As String = ""
        '+++++++++++++++++
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection : myCmd = New OleDb.OleDbCommand
            Case 1 : myConn = New SqlClient.SqlConnection : myCmd = New SqlClient.SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select
        '+++++++++++++++++++++++++++
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select
        '+++++++++++++++++++++++++++
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            '--------------------------------------------------
            mstrSQL = "Select * From Apgroupcode Order by Apgroupcode "
            ' The "code = description" text written below is the format GetApgroupcode parses when
            ' the search runs.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mstrSQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ComboApgroupcode.Items.Clear()
            ' "ALL" always sits at index 0, ahead of the database rows.
            ComboApgroupcode.Items.Add("ALL")
            While mySqldr.Read
                ComboApgroupcode.Items.Add(mySqldr.Item("Apgroupcode") & " = " & mySqldr.Item("Apgroupdes"))
            End While
            mySqldr.Close()
            myConn.Close()
            '---------------------------
            If ComboApgroupcode.Items.Count > 0 Then ComboApgroupcode.SelectedIndex = 0
            '------------------
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            ' The wait cursor is put back here, whether the load succeeded or failed.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub GridView_DoubleClick(sender As System.Object, e As System.EventArgs) Handles GridView.DoubleClick
        ' The caller reads the chosen code from this shared variable after the dialog closes; with
        ' no rows the form still closes and leaves the value unchanged.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Apcode")
        Me.Close()
    End Sub
    Private Sub Frm_seekapcode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back, by sending Tab or Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F4 Then Call ClearText()
            If e.KeyCode = Keys.F7 Then Call SeekData()
            If e.KeyCode = Keys.F9 Then Me.Close()
            ' Ctrl+L opens the language editor, passing this form's name through
            ' myFormParameterStrA, except when myVersion is "SS".
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim objFrmEdit As New Frm_language
                    objFrmEdit.Location = New Point(129, 101)
                    objFrmEdit.ShowDialog()
                End If
            End If
        End If
    End Sub
    Private Sub Frm_seekapcode_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled once KeyDown has already turned that key into a
        ' Tab.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub
End Class
