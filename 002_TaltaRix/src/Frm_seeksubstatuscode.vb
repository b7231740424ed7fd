' Runs a lookup dialog for sub-status codes. On load it applies captions from a language file,
' resets the search box, and searches straight away when the shared auto-seek flag is "Y".
' SeekData builds a LIKE query on either the description or the code column, opens the shared
' connection for the configured database type, and binds the rows to the grid. Double-clicking a
' row writes its code into the shared myFormParameterStrA before closing, so the caller reads that
' variable after the dialog returns.
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_seeksubstatuscode
    ''' <summary>
    ''' Prefix placed before the exception text in SeekData's error box; SetLanguage replaces it
    ''' with the text of a MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seeksubstatuscode_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The language file is prepared from the controls before SetLanguage reads it back.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' Cleared on every load so a value from an earlier lookup is not handed back.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub
    Public Sub SetLanguage()
        Dim FileSource As String
        Dim Line As String
        Dim LineArray() As String
        Dim tag As String
        ' Path is the startup folder, then Language, then the form name with an .ns extension;
        ' with no such file the default captions stay.
        FileSource = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(FileSource) Then
            Exit Sub
        End If
        Using objReader As StreamReader = File.OpenText(FileSource)
            Line = objReader.ReadLine()
            While Not Line Is Nothing
                ' Each line is comma-separated, and its first field is a tag that picks which
                ' helper applies the line.
                LineArray = Split(Line, ",")
                tag = Trim(LineArray(0))
                If tag = "LAB" Or tag = "BTN" Or tag = "CHB" Or tag = "TOT" Or tag = "GRB" Or tag = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, LineArray)
                End If
                If tag = "RBT" Then
                    ShowLangRadio(Me, TabControl, LineArray)
                End If
                If tag = "CMB" Then
                    ShowLangCombo(Me, TabControl, LineArray)
                End If
                If tag = "FRM" Then
                    ShowLangForm(Me, LineArray)
                End If
                If tag = "TST" Or tag = "TSP" Then
                    ShowLangToolStrip(Me, LineArray)
                End If
                If tag = "GRD" Then
                    ShowLangGrid(Me, GridView, LineArray)
                End If
                If tag = "MSG" Then
                    If LineArray(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(LineArray(1), LineArray)
                    End If
                End If
                Line = objReader.ReadLine()
                ' Reading stops at the first blank line as well as at end of file, so entries
                ' after a blank line are ignored.
                If Trim(Line).Length = 0 Then Exit While
            End While
            objReader.Close()
        End Using
    End Sub
    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub BtnSeek_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        ' 0 is OleDb, 1 is SQL Server and 2 is MySQL; the same code selects the adapter below.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim ds As DataSet
        Dim strSql As String = ""
        Dim seekParam As String = "@seek"
        ' OleDb takes positional "?" markers, while the other providers bind the named "@seek".
        If myDatabasetype = 0 Then seekParam = "?"

        'ค้นจากรายละเอียด
        If RadioButton1.Checked = True Then
            strSql = "Select * From Substatuscode Where Substatusdes Like " & seekParam & " Order By Substatuscode"
        End If

        'ค้นจากรหัส
        If RadioButton2.Checked = True Then
            strSql = "Select * From Substatuscode Where Substatuscode Like " & seekParam & " Order By Substatuscode"
        End If

        Try
            With myConn
                ' Closed first because the connection string can only be set on a closed
                ' connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Create a DataAdapter using a SQL-Statement and the connection to the DB-Server.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    Dim oleCmd As New OleDbCommand(strSql, myConn)
                    ' Wrapping in % turns the search into a substring match: "05" matches "A05B",
                    ' and an empty box gives "%%", which returns every row.
                    oleCmd.Parameters.AddWithValue(seekParam, "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = oleCmd
                Case 1
                    myAdapter = New SqlDataAdapter
                    Dim sqlCmd As New SqlCommand(strSql, myConn)
                    sqlCmd.Parameters.AddWithValue(seekParam, "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = sqlCmd
                Case 2
                    myAdapter = New MySqlDataAdapter
                    Dim mySqlCmd As New MySqlCommand(strSql, myConn)
                    mySqlCmd.Parameters.AddWithValue(seekParam, "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = mySqlCmd
            End Select
            ds = New DataSet
            ' The table name given to Fill is the one the grid is bound to on the next line.
            myAdapter.Fill(ds, "Substatuscode")
            GridControl.DataSource = ds.Tables("Substatuscode")

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Closed on the error path too, so the next search starts from a closed connection.
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        TxtSeek.Focus()
    End Sub
    Private Sub GridView_DoubleClick(sender As Object, e As System.EventArgs) Handles GridView.DoubleClick
        ' The guard keeps an empty grid from being read; the form closes either way.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Substatuscode")
        End If
        Me.Close()
    End Sub
    Private Sub Frm_seeksubstatuscode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab; F4
        ' clears, F7 searches and F9 closes.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L opens the language editor, passing this form's name through the shared
            ' parameter.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myFrm_language As New Frm_language
                myFrm_language.Location = New Point(129, 101)
                myFrm_language.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seeksubstatuscode_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Keys.Enter is 13, the carriage-return code, so the Enter character is swallowed after
        ' KeyDown has already turned it into a Tab.
        If Asc(e.KeyChar) = Keys.Enter Then e.Handled = True
    End Sub
End Class
