' Shows a search dialog over the Machinelocationcode table and hands back the code the user picks.
' On load it applies a per-form language file, resets the inputs and, when mySeekauto is "Y", runs
' the search at once. SeekData builds a LIKE query on either the description or the code. It opens
' the shared myConn with myStrConn, fills a DataSet through the shared myAdapter for the provider
' chosen by myDatabasetype, and binds the result to the grid. Double-clicking a row writes that
' row's code into the shared myFormParameterStrA and closes the form, so the caller reads the
' choice from there.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_seekmachinelocationcode
    ''' <summary>
    ''' Prefix placed before the exception text in SeekData's warning box; SetLanguage replaces it
    ''' when the language file has a MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekmachinelocationcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        Call ClearText()

        ' Cleared here so a caller that opens this form and reads myFormParameterStrA gets an
        ' empty string when the user closes without picking a row.
        myFormParameterStrA = ""
        ' An automatic search runs with an empty TxtSeek, so the pattern is "%%", which matches
        ' every non-null value in the searched column.
        If mySeekauto = "Y" Then
            Call SeekData()
        End If
    End Sub

    Sub SetLanguage()
        Dim sFileLang As String
        Dim rText As String
        Dim rFormat As String
        Dim rTxt() As String

        ' The file is Language\<form name>.ns under the startup folder; if it is absent, the
        ' designer texts and the default mErrorMsg stay in place.
        sFileLang = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(sFileLang) = True Then Exit Sub

        Using ReadLang As StreamReader = File.OpenText(sFileLang)
            rText = ReadLang.ReadLine
            Do Until rText Is Nothing
                ' Each line holds comma-separated fields; the first is a tag that picks which
                ' helper applies the remaining fields.
                rTxt = Split(rText, ",")
                rFormat = Trim(rTxt(0))
                If _
                    rFormat = "LAB" Or _
                    rFormat = "BTN" Or _
                    rFormat = "CHB" Or _
                    rFormat = "TOT" Or _
                    rFormat = "GRB" Or _
                    rFormat = "TAB" _
                Then
                    Call ShowLangText(Me, TabControl, ToolTip, rTxt)
                End If
                If rFormat = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, rTxt)
                End If
                If rFormat = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, rTxt)
                End If
                If rFormat = "FRM" Then
                    Call ShowLangForm(Me, rTxt)
                End If
                If rFormat = "TST" Or rFormat = "TSP" Then
                    Call ShowLangToolStrip(Me, rTxt)
                End If
                If rFormat = "GRD" Then
                    Call ShowLangGrid(Me, GridView, rTxt)
                End If

                If rFormat = "MSG" Then
                    If rTxt(1) = "ERR" Then mErrorMsg = ShowLangMSG(rTxt(1), rTxt)
                End If
                rText = ReadLang.ReadLine
                ' Reading stops at the first blank line, so any entries after it are never
                ' applied.
                If Trim(rText).Length = 0 Then
                    Exit Do
                End If
            Loop
            ReadLang.Close()
        End Using
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub
    Private Sub Frm_seekmachinelocationcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter and Down move focus forward by sending Tab, and Up moves back with Shift+Tab; F4,
        ' F7 and F9 mirror the clear, search and exit actions.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L opens the language editor for this form unless myVersion is "SS"; the form
            ' name is passed to it through myFormParameterStrA.
            If Not myVersion = "SS" Then
                myFormParameterStrA = Me.Name

                Dim fLang As New Frm_language
                fLang.Location = New System.Drawing.Point(129, 101)
                fLang.ShowDialog()
            End If
        End If

    End Sub
    Private Sub Frm_seekmachinelocationcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Marks the Enter character as handled, since KeyDown has already turned Enter into a Tab.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub
    Private Sub SeekData()
        Dim sSQL As String = ""
        ' Wrapping the input in % gives a substring match; typing A1 searches with "%A1%".
        Dim sSeek As String = "%" & TxtSeek.Text & "%"

        ' Connecting

        Select Case myDatabasetype
            ' The provider index is 0 for OleDb, 1 for SQL Server and 2 for MySQL, and the same
            ' index chooses the adapter and command type below.
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        ' The first radio button searches the description and the second searches the code; both
        ' sort the rows by code.
        If RadioButton1.Checked Then
            sSQL = "Select * From Machinelocationcode " & _
                   "Where Machinelocationdes Like @Seek " & _
                   "Order By Machinelocationcode"
        End If
        If RadioButton2.Checked Then
            sSQL = "Select * From Machinelocationcode " & _
                   "Where Machinelocationcode Like @Seek " & _
                   "Order By Machinelocationcode"
        End If

        Try
            With myConn
                ' The connection object is shared, so it is closed first if it is still open
                ' before its connection string is set again.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    Dim oleCmd As New OleDb.OleDbCommand(sSQL, myConn)
                    ' Every provider receives the pattern as a parameter named @Seek, so the typed
                    ' text is never concatenated into the SQL.
                    oleCmd.Parameters.AddWithValue("@Seek", sSeek)
                    With myAdapter
                        .SelectCommand = oleCmd
                    End With
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    Dim sqlCmd As New SqlClient.SqlCommand(sSQL, myConn)
                    sqlCmd.Parameters.AddWithValue("@Seek", sSeek)
                    With myAdapter
                        .SelectCommand = sqlCmd
                    End With
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    Dim mySqlCmd As New MySql.Data.MySqlClient.MySqlCommand(sSQL, myConn)
                    mySqlCmd.Parameters.AddWithValue("@Seek", sSeek)
                    With myAdapter
                        .SelectCommand = mySqlCmd
                    End With
            End Select
            Dim myDataset As New DataSet
            ' The result goes into a table named Machinelocationcode, and the double-click handler
            ' later reads a column of that same name.
            myAdapter.Fill(myDataset, "Machinelocationcode")
            GridControl.DataSource = myDataset.Tables("Machinelocationcode")
            myConn.Close()
        Catch Ex As Exception
            MessageBox.Show(mErrorMsg & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The connection is closed on the error path as well, so the next search starts from a
            ' closed connection.
            myConn.Close()
        End Try
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' When the grid is empty, the form still closes and myFormParameterStrA keeps the empty
        ' value set in Load.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Machinelocationcode")
        Me.Close()
    End Sub

End Class
