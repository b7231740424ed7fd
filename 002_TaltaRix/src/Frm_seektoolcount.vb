' Shows the tool items recorded under one tool code in a grid and lets the user pick one, handing
' the chosen Toolitem back through the shared myFormParameterStrA variable. On load the form
' applies its language file, clears that shared variable and queries View_toolcount for the code
' in TxtToolcode, using the OleDb, SQL Server or MySQL provider that myDatabasetype selects. The
' query runs through the shared connection, command, reader and adapter objects and closes the
' connection when done. Double-click, the add toolbar button and F2 all end in OKData, which
' records the focused row and closes the form; F9 and the exit button close without recording.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class Frm_seektoolcount
    ''' <summary>
    ''' Default prefix shown before the exception text in the query's warning box; SetLanguage
    ''' replaces it when the language file has an MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seektoolcount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up moves back with Shift+Tab; each
        ' exits early, so no other key handling runs for these keys.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.F2 Then
            OKData()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        ' Ctrl+L opens the language editor and passes this form's name through the shared
        ' parameter; when myVersion is "SS" the shortcut does nothing.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                Exit Sub
            End If
            myFormParameterStrA = Me.Name
            Dim MyF As New Frm_language
            MyF.Location = New System.Drawing.Point(129, 101)
            MyF.ShowDialog()
        End If
    End Sub

    Private Sub Frm_seektoolcount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character, which KeyDown has already turned into a Tab, so the
        ' focused control does not also receive it.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_seektoolcount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Language is applied before the query, and the shared parameter is cleared so that
        ' closing without a selection leaves it empty; the tool code is read from TxtToolcode at
        ' this moment.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        myFormParameterStrA = ""
        ShowSeekToolitem(TxtToolcode.Text)
    End Sub
   
    Public Sub SetLanguage()
        Dim LanguageFilePath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' Without a language file for this form, the designer text stays in place.
        If System.IO.File.Exists(LanguageFilePath) = False Then
            Exit Sub
        End If
        Dim ReadLine As String
        Dim SplitLine() As String
        Dim ItemName As String
        Using MyFile As System.IO.StreamReader = System.IO.File.OpenText(LanguageFilePath)
            ReadLine = MyFile.ReadLine

            While Not ReadLine Is Nothing
                ' Each line is comma separated, and the tag in its first field chooses which
                ' helper applies the rest of the line.
                SplitLine = Split(ReadLine, ",")
                ItemName = Trim(SplitLine(0))
                If ItemName = "LAB" Or ItemName = "BTN" Or ItemName = "CHB" Or _
                   ItemName = "TOT" Or ItemName = "GRB" Or ItemName = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, SplitLine)

                End If
                If ItemName = "RBT" Then
                    ShowLangRadio(Me, TabControl, SplitLine)
                End If
                If ItemName = "CMB" Then
                    ShowLangCombo(Me, TabControl, SplitLine)
                End If
                If ItemName = "FRM" Then
                    ShowLangForm(Me, SplitLine)
                End If
                If ItemName = "TST" Or ItemName = "TSP" Then
                    ShowLangToolStrip(Me, SplitLine)
                End If
                If ItemName = "GRD" Then
                    ShowLangGrid(Me, GridView, SplitLine)
                End If
                If ItemName = "MSG" Then
                    If SplitLine(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(SplitLine(1), SplitLine)
                    End If
                End If
                ReadLine = MyFile.ReadLine
                ' Reading stops at the end of the file or at the first blank line, because Trim of
                ' Nothing gives an empty string; any lines after a blank line are never applied.
                If Trim(ReadLine).Length = 0 Then
                    Exit While
                End If

            End While
            MyFile.Close()
        End Using
    End Sub
    '------------------------------------------------
    Private Sub ShowSeekToolitem(ByVal SeekCode As String)
        ' The provider objects are created before the empty-code check, so an empty code returns
        ' with a new, unopened connection and nothing bound to the grid.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim SqlStr As String = "Select * From View_toolcount "
            ' OleDb binds positional ? markers, so the parameter name added later matters only for
            ' SqlClient and MySql, which bind @Toolcode by name.
            If myDatabasetype = 0 Then
                SqlStr = SqlStr & "Where Toolcode=? "
            Else
                SqlStr = SqlStr & "Where Toolcode=@Toolcode "
            End If
            SqlStr = SqlStr & "Order by Toolitem"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("@Toolcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' The reader only tests whether any row matches. It must be closed before Fill,
            ' because the same connection then runs the query a second time through the adapter.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mySqldr.Close()
                Select Case myDatabasetype
                    Case 0
                        ' Each branch builds a new select command with the same SQL and code,
                        ' since the earlier command's reader has already been consumed.
                        myAdapter = New OleDb.OleDbDataAdapter()
                        Dim OleSelectCmd As New OleDb.OleDbCommand(SqlStr, DirectCast(myConn, OleDb.OleDbConnection))
                        OleSelectCmd.Parameters.AddWithValue("@Toolcode", SeekCode)
                        myAdapter.SelectCommand = OleSelectCmd
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        Dim SqlSelectCmd As New SqlClient.SqlCommand(SqlStr, DirectCast(myConn, SqlConnection))
                        SqlSelectCmd.Parameters.AddWithValue("@Toolcode", SeekCode)
                        myAdapter.SelectCommand = SqlSelectCmd
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        Dim MySqlSelectCmd As New MySqlCommand(SqlStr, DirectCast(myConn, MySqlConnection))
                        MySqlSelectCmd.Parameters.AddWithValue("@Toolcode", SeekCode)
                        myAdapter.SelectCommand = MySqlSelectCmd
                End Select
                Dim MyDs As New DataSet
                myAdapter.Fill(MyDs, "View_toolcount")
                ' Binding the filled table shows every matching tool item ordered by Toolitem;
                ' with no match, the grid keeps whatever data source it had before.
                GridControl.DataSource = MyDs.Tables("View_toolcount")
            Else
                mySqldr.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure while opening or querying shows the prefixed message and closes the
            ' shared connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    '----------------------------------------
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    '------------------------------------------
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        OKData()
    End Sub
    '------------------------------------------
    Private Sub ToolStripAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        OKData()
    End Sub
    '------------------------------------------
    Private Sub OKData()
        Try
            ' Returns the focused row's Toolitem through the shared parameter. If reading it
            ' throws, the form still closes and the parameter keeps its earlier value.
            myFormParameterStrA = CStr(GridView.GetFocusedRowCellValue("Toolitem"))
            Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
End Class
