' Lookup form that searches the Arcode table by name or by code and hands the picked code back
' through the shared myFormParameterStrA. On load it builds the language file, applies captions
' from the form's .ns file, resets the inputs, clears the shared result and, when mySeekauto is
' "Y", searches at once. SeekData opens the shared myConn for the provider chosen by
' myDatabasetype and binds the result to the grid. Double-clicking a row stores its Arcode in
' myFormParameterStrA and closes the form.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports System.IO
Imports Microsoft.Win32
Public Class Frm_seekarcode
    ''' <summary>
    ''' Default prefix put before exception text in error boxes; SetLanguage replaces it when the
    ''' language file has an MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekarcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' Cleared so a caller finds an empty value unless a row is double-clicked; Ctrl+L also
        ' writes here, storing the form name.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    Sub SetLanguage()
        ' One language file per form, named after the form, in the Language folder under the
        ' startup path; with no file the designer captions stay.
        Dim strFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(strFileName) Then
        Else
            Using sr As StreamReader = File.OpenText(strFileName)
                Dim s As String
                s = sr.ReadLine
                Do While (Not s Is Nothing)
                    ' Each line is comma-separated, and field 0 is the control-type tag that picks
                    ' which helper applies the line.
                    Dim Strdata() As String = Split(s, ",")
                    Dim Strtype As String = Trim(Strdata(0))

                    If Strtype = "LAB" Or Strtype = "BTN" Or Strtype = "CHB" Or Strtype = "TOT" Or Strtype = "GRB" Or Strtype = "TAB" Then
                        Call ShowLangText(Me, TabControl, ToolTip, Strdata)
                    End If
                    If Strtype = "RBT" Then
                        Call ShowLangRadio(Me, TabControl, Strdata)
                    End If
                    If Strtype = "CMB" Then
                        Call ShowLangCombo(Me, TabControl, Strdata)
                    End If
                    If Strtype = "FRM" Then
                        Call ShowLangForm(Me, Strdata)
                    End If
                    If Strtype = "TST" Or Strtype = "TSP" Then
                        Call ShowLangToolStrip(Me, Strdata)
                    End If
                    If Strtype = "GRD" Then
                        Call ShowLangGrid(Me, GridView, Strdata)
                    End If
                    If Strtype = "MSG" Then
                        If Strdata(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(Strdata(1), Strdata)
                        End If
                    End If
                    s = sr.ReadLine
                    ' Reading stops at the first blank line. At end of file ReadLine returns
                    ' Nothing, which Trim turns into an empty string, so that also ends the loop.
                    If Trim(s).Length = 0 Then Exit Do
                Loop
                sr.Close()
            End Using
        End If
    End Sub
    Private Sub Frm_seekarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward with Tab, and Up moves back with Shift+Tab, so the
        ' keyboard walks the fields.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F4 Then ClearText()
            If e.KeyCode = Keys.F7 Then SeekData()
            If e.KeyCode = Keys.F9 Then Me.Close()
            ' Ctrl+L opens the language editor for this form unless myVersion is "SS".
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim Frm = New Frm_language
                    Frm.Location = New Point(129, 101)
                    Frm.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_seekarcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Swallows the Enter character, since KeyDown has already turned that key into a Tab.
        If e.KeyChar = Chr(Keys.Enter) Then e.Handled = True
    End Sub
    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(sender As Object, e As EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub BtnSeek_Click(sender As Object, e As EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        ' Picks the connection class from myDatabasetype: 0 OleDb, 1 SQL Server, 2 MySQL. Any
        ' other value leaves myConn as it was.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection

            Case 1
                myConn = New SqlConnection

            Case 2
                myConn = New MySqlConnection
        End Select
        Dim mSqlStr As String = ""
        Dim mParamName As String = "@Seek"
        ' OleDb uses positional ? placeholders, so only the parameter's order counts; the other
        ' providers bind the name @Seek.
        If myDatabasetype = 0 Then mParamName = "?"
        ' RadioButton1 searches by Arname and RadioButton2 by Arcode, both sorted by Arcode. With
        ' neither checked the SQL stays empty, and the error lands in the Catch.
        If RadioButton1.Checked = True Then
            mSqlStr = "Select * From Arcode Where Arname Like " & mParamName & " Order By Arcode"
        End If
        If RadioButton2.Checked = True Then
            mSqlStr = "Select * From Arcode Where Arcode Like " & mParamName & " Order By Arcode"
        End If
        ' The % on both sides gives a contains match, so "01" matches codes such as "A010" and
        ' "B201". Empty text matches every row.
        Dim mSeekValue As String = "%" & TxtSeek.Text & "%"
        Try
            With myConn
                ' myConn is shared, so any open connection is closed before the connection string
                ' is set.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    Dim OleCmd As New OleDbCommand(mSqlStr, myConn)
                    OleCmd.Parameters.AddWithValue("@Seek", mSeekValue)
                    myAdapter.SelectCommand = OleCmd

                Case 1
                    myAdapter = New SqlDataAdapter
                    Dim SqlCmd As New SqlCommand(mSqlStr, myConn)
                    SqlCmd.Parameters.AddWithValue("@Seek", mSeekValue)
                    myAdapter.SelectCommand = SqlCmd

                Case 2
                    myAdapter = New MySqlDataAdapter
                    Dim MyCmd As New MySqlCommand(mSqlStr, myConn)
                    MyCmd.Parameters.AddWithValue("@Seek", mSeekValue)
                    myAdapter.SelectCommand = MyCmd

            End Select
            Dim Mytable As DataSet
            Mytable = New DataSet
            myAdapter.Fill(Mytable, "Arcode")
            GridControl.DataSource = Mytable.Tables("Arcode")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The connection is closed on failure as well as on success.
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(sender As Object, e As EventArgs) Handles GridView.DoubleClick
        ' The focused row is read only when the grid has rows, but the form closes either way.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Arcode")
        End If
        Me.Close()
    End Sub

End Class
