' A lookup form that searches cancel-code records by description or by code, shows the matches in
' a grid, and hands the chosen code back through the shared myFormParameterStrA. On load it builds
' and applies the language file, clears the inputs, empties the return value, and searches at once
' if mySeekauto is "Y". SeekData opens the shared myConn with myStrConn and fills the grid through
' the shared myAdapter, using the provider that myDatabasetype selects.
Imports System.IO
Public Class Frm_seekcancelcode
    ''' <summary>
    ''' Prefix put before the exception text when a search fails; an MSG line whose second field is
    ''' ERR in the language file replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekcancelcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Load File Language
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()

        'แสดงฟอร์ม
        ClearText()

        ' Emptied so that closing the form without picking a row returns an empty code.
        myFormParameterStrA = ""

        If mySeekauto = "Y" Then
            SeekData()
        End If

    End Sub

    ''' <summary>
    ''' Reads the form's .ns file one line at a time, splits each line on commas, and lets the first
    ''' field pick the handler. A missing file keeps the designer text.
    ''' </summary>
    Public Sub SetLanguage()
        'อ่าน File Language          
        Dim mFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(mFile) Then Exit Sub
        Using mStream As StreamReader = File.OpenText(mFile)
            Dim mstrLine As String = mStream.ReadLine
            While Not mstrLine Is Nothing
                Dim ArrayStr As String() = Split(mstrLine, ",")
                Dim mPosition As String = Trim(ArrayStr(0))
                Select Case mPosition
                    Case "LAB", "BTN", "CHB", "TOT", "GRB", "TAB"
                        ShowLangText(Me, TabControl, ToolTip, ArrayStr)
                    Case "RBT"
                        ShowLangRadio(Me, TabControl, ArrayStr)
                    Case "CMB"
                        ShowLangCombo(Me, TabControl, ArrayStr)
                    Case "FRM"
                        ShowLangForm(Me, ArrayStr)
                    Case "TST", "TSP"
                        ShowLangToolStrip(Me, ArrayStr)
                    Case "GRD"
                        ShowLangGrid(Me, GridView, ArrayStr)
                    Case "MSG"
                        If ArrayStr(1) = "ERR" Then mErrorMsg = ShowLangMSG(ArrayStr(1), ArrayStr)
                End Select
                mstrLine = mStream.ReadLine
                ' Strings.Trim turns Nothing into an empty string, so both the end of the file and
                ' the first blank line stop reading here.
                If Trim(mstrLine).Length = 0 Then Exit While
            End While
            'ปิด File
            mStream.Close()
        End Using


    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    ''' <summary>
    ''' myDatabasetype selects the connection type: 0 for OLE DB, 1 for SQL Server and 2 for MySQL.
    ''' </summary>
    Private Sub SeekData()
        Select myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mSql As String = ""
        Dim mParam As String = "@Seek"
        ' OLE DB binds only positional ? markers, so the value must be added once for each marker.
        ' The named providers bind one @Seek for every place it occurs.
        If myDatabasetype = 0 Then mParam = "?"
        ' The wildcards let the text match anywhere in the column; for example "AB" becomes
        ' "%AB%", and an empty box becomes "%%".
        Dim mSeekValue As String = "%" & TxtSeek.Text & "%"
        Dim mParamCount As Integer = 0

        ' RadioButton1 searches both description columns with two markers. RadioButton2 searches
        ' the code column with one marker.
        If RadioButton1.Checked = True Then
            mSql = "Select * From Cancelcode " & _
            "Where (Canceldes1 Like " & mParam & " " & _
            "Or Canceldes2 Like " & mParam & ") " & _
            " Order By Cancelcode"
            mParamCount = 2
        End If
        If RadioButton2.Checked = True Then
            mSql = "Select * From Cancelcode " & _
            "Where Cancelcode Like " & mParam & _
            " Order By Cancelcode"
            mParamCount = 1
        End If
        Try
            With myConn
                ' Any open connection is closed first because the connection string can only be
                ' set while it is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    Dim mOleCmd As New OleDb.OleDbCommand(mSql, myConn)
                    For i As Integer = 1 To mParamCount
                        mOleCmd.Parameters.AddWithValue("?", mSeekValue)
                    Next
                    myAdapter.SelectCommand = mOleCmd
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    Dim mSqlCmd As New SqlClient.SqlCommand(mSql, myConn)
                    If mParamCount > 0 Then mSqlCmd.Parameters.AddWithValue("@Seek", mSeekValue)
                    myAdapter.SelectCommand = mSqlCmd
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    Dim mMyCmd As New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    If mParamCount > 0 Then mMyCmd.Parameters.AddWithValue("@Seek", mSeekValue)
                    myAdapter.SelectCommand = mMyCmd
            End Select
            Dim MyTable As New DataSet
            ' The fill uses the table name Cancelcode, and the grid binds to that same table.
            myAdapter.Fill(MyTable, "Cancelcode")
            GridControl.DataSource = MyTable.Tables("Cancelcode")
            myConn.Close()
        Catch ex As Exception
            ' The message starts with mErrorMsg, so its wording follows the language file.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        TxtSeek.Text = ""
        ' Description search is the default mode after every clear.
        RadioButton1.Checked = True
        TxtSeek.Focus()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        If GridView.RowCount > 0 Then
            ' Only a grid with rows gives a code. Otherwise the form closes and keeps whatever
            ' value the variable already holds.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Cancelcode")
        End If
        Me.Close()
    End Sub

    Private Sub Frm_seekcancelcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward, Up moves it back, F4 clears, F7 searches and F9
        ' closes.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seekcancelcode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks Enter as handled after KeyDown has already turned it into a Tab.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub
End Class
