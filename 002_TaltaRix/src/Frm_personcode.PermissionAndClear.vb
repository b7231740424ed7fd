' Handles permission checks, form resets, keyboard shortcuts and person lookup for the person-code
' form. CleckPermission reads the Permission row for the current user and this form's name, then
' disables toolbar buttons to match. ClearText empties every field, then calls SetTempphone to
' rebind the phone grid to an empty Personphone result padded with blank rows. The shared myConn,
' myCmd and myAdapter objects are rebuilt on each call for the provider chosen by myDatabasetype
' (0 OleDb, 1 SqlClient, 2 MySQL). Both lookup paths, leaving the code box and the seek dialog,
' end in ShowPersoncode.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Management
Partial Public Class Frm_personcode
    Inherits System.Windows.Forms.Form

    Private Sub CleckPermission()
        ' Any other myDatabasetype value creates nothing new, so the connection and command left
        ' from the previous call are reused.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mStrSQL As String = ""
        Dim mSqldr As OleDbDataReader
        Dim mSqldr2 As SqlDataReader
        Dim mSqldr3 As MySqlDataReader
        Dim mFormname As String = Me.Name
        Dim mParamUser As String = "@Usercode"
        Dim mParamForm As String = "@Formname"
        ' OleDb binds "?" placeholders by position, not by name, so the parameters below must be
        ' added in SQL order: Usercode first, then Formname.
        If myDatabasetype = 0 Then
            mParamUser = "?"
            mParamForm = "?"
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mStrSQL = "Select * From Permission Where Usercode=" & mParamUser & " "
            mStrSQL = mStrSQL & "And Formname=" & mParamForm
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrSQL
                .Connection = myConn
                ' Appending "" turns a Nothing user code into an empty string, so a value is
                ' always bound.
                .Parameters.AddWithValue("@Usercode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mFormname)
                ' The reader is stored in the shared mySqldr field; the local readers declared
                ' above are not used.
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If no row matches, every button keeps its
            ' current state and the mCan fields keep their previous values.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save is disabled only when both add and edit are "N". ToUpper above makes a
                ' lowercase "n" count too.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()

        Catch ex As Exception
            ' Any failure, such as a bad connection string or a missing column, is shown to the
            ' user, and the connection is closed here as well.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' mChkLoop stays False while the fields are reset and is set back to True at the end.
        mChkLoop = False
        ClearPicture()
        Me.Text = SetMode(mFormtext, "Add")
        TxtPersoncode.Text = ""
        TxtPersontitle.Text = ""
        TxtPersonname.Text = ""
        TxtPersonnickname.Text = ""
        TxtDepart.Text = ""
        TxtPositions.Text = ""
        TxtPersonaddr1.Text = ""
        TxtPersonaddr2.Text = ""
        TxtPersonlawaddr1.Text = ""
        TxtPersonlawaddr2.Text = ""
        TxtPersonmail.Text = ""
        TxtPasswords.Text = ""
        ' Index 0 requires the combo to hold at least one item; otherwise assigning it throws.
        ComboPrguser.SelectedIndex = 0
        mPathfile = ""

        ' SetTempphone sets mChkLoop to True in its Finally block, so the flag is already True
        ' when focus moves on the next line.
        SetTempphone()
        TxtPersoncode.Focus()
        mChkLoop = True

    End Sub
    Private Sub SetTempphone()
        mChkLoop = False
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim dt As DataSet
        Dim i As Integer
        Dim mStrSQL As String = ""
        mStrSQL = ""

        ' Only the column layout of Personphone is needed here. Any rows whose Personcode is
        ' literally 'Blank' would also be loaded.
        mStrSQL = "Select * From Personphone Where Personcode ='Blank' "
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mStrSQL, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mStrSQL, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mStrSQL, myConn)
            End Select
            dt = New DataSet
            myAdapter.Fill(dt, "Personphone")
            GridControl.DataSource = dt.Tables("Personphone")
            With GridView
                ' Appends 13 editable rows with empty type, number and extension, then returns
                ' focus to the first row.
                For i = 1 To 13
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Personphonetype"), "")
                    .SetFocusedRowCellValue(.Columns("Personphoneno"), "")
                    .SetFocusedRowCellValue(.Columns("Personphoneext"), "")
                Next
                .MoveFirst()
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub
    Private Sub Frm_personcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move to the next control. Up sends Shift+Tab, since "+" is the SendKeys
        ' Shift prefix, and moves back.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            ' Function keys map to save, delete, clear, two print calls with different arguments,
            ' close, and mode switching.
            If e.KeyCode = Keys.F2 Then SaveData()
            If e.KeyCode = Keys.F3 Then DeleteData()
            If e.KeyCode = Keys.F4 Then ClearText()
            If e.KeyCode = Keys.F5 Then PrintData("P")
            If e.KeyCode = Keys.F6 Then PrintData("D")
            If e.KeyCode = Keys.F9 Then Me.Close()
            If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
            ' Ctrl+L passes this form's name to Frm_language through the shared
            ' myFormParameterStrA, and is skipped when myVersion is "SS".
            If e.Control = True And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim objForm As New Frm_language
                    With objForm
                        .Location = New Point(129, 101)
                        .ShowDialog()
                    End With
                End If
            End If
        End If
    End Sub

    Private Sub Frm_personcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Marks Enter as handled, so the character is not processed further after KeyDown has
        ' already turned it into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Throws InvalidCastException if imageObj is not a Byte array, for example DBNull. The stream
    ''' is left open because Image.FromStream needs it for the image's lifetime.
    ''' </summary>
    Private Shared Function ConvertToImage(ByVal imageObj As Object) As Image
        Dim b() As Byte = CType(imageObj, Byte())
        Dim ms As New MemoryStream(b)
        Return Image.FromStream(ms)
    End Function

    Private Sub TxtPersoncode_Leave(sender As Object, e As EventArgs) Handles TxtPersoncode.Leave
        ' Whitespace-only text still has length, so it also triggers a lookup.
        If TxtPersoncode.Text.Length > 0 Then
            ShowPersoncode(TxtPersoncode.Text)
        End If

    End Sub

    Private Sub BtnSeek_Click(sender As Object, e As EventArgs) Handles BtnSeek.Click
        Dim frmSeek = New Frm_seekpersoncode
        With frmSeek
            .Location = New Point(129, 101)
            .ShowDialog(Me)
        End With


        ' The seek dialog returns the chosen code through myFormParameterStrA. The variable is not
        ' cleared before the dialog opens, so whatever it holds afterwards is looked up.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPersoncode(myFormParameterStrA)
        End If

    End Sub
End Class
