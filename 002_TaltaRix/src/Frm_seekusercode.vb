' A lookup dialog that searches the Personcode table for rows flagged Prguser = 'Y', matching
' either the name or the code against the typed text, and shows the results in a grid. It relies
' on shared globals for the database type, connection string, connection and adapter, so the
' provider classes are chosen at run time. Double-clicking a row stores its Personcode in
' myFormParameterStrA and closes the form, which is how the chosen code gets back to whoever
' opened the dialog. Captions and the error prefix can be replaced from a per-form language file
' read at load.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports MySql.Data.MySqlClient

Public Class Frm_seekusercode
    ''' <summary>
    ''' Prefix for database error messages; SetLanguage replaces it when the language file has a
    ''' MSG,ERR line.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekusercode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        Call ClearText()
        ' Cleared at load so closing without a double-click leaves no stale code for the caller.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then Call SeekData()
    End Sub
    Public Sub SetLanguage()
        Dim mPath As String
        mPath = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' Without a language file the designer texts and default error prefix stay in place.
        If Not (System.IO.File.Exists(mPath)) Then Exit Sub
        Using mSR As StreamReader = File.OpenText(mPath)
            Dim c As String = mSR.ReadLine
            Dim mLang() As String
            Dim mTxt As String
            While Not c Is Nothing
                mLang = Split(c, ",")
                mTxt = Trim(mLang(0))
                ' The first comma-separated field is a tag that picks which helper applies the
                ' rest of the line.
                If mTxt = "LAB" Or mTxt = "BTN" Or mTxt = "CHB" Or mTxt = "TOT" Or mTxt = "GRB" Or mTxt = "TAB" Then Call ShowLangText(Me, TabControl, ToolTip, mLang)
                If mTxt = "RBT" Then Call ShowLangRadio(Me, TabControl, mLang)
                If mTxt = "CMB" Then Call ShowLangCombo(Me, TabControl, mLang)
                If mTxt = "FRM" Then Call ShowLangForm(Me, mLang)
                If mTxt = "TST" Or mTxt = "TSP" Then Call ShowLangToolStrip(Me, mLang)
                If mTxt = "GRD" Then Call ShowLangGrid(Me, GridView, mLang)
                If mTxt = "MSG" Then
                    If mLang(1) = "ERR" Then mErrorMsg = ShowLangMSG(mLang(1), mLang)
                End If
                c = mSR.ReadLine
                ' Trim of Nothing yields an empty string, so both end of file and the first blank
                ' line stop reading.
                If Trim(c).Length = 0 Then Exit While
            End While
            mSR.Close()
        End Using
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub
    Private Sub SeekData()
        ' 0 means OleDb, 1 SQL Server and 2 MySQL; the same code drives the matching adapter and
        ' command below.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim mQuery As String = ""
        Dim ds As DataSet
        Dim mParam As String = "@Seek"
        ' OleDb only takes positional ? placeholders, while the other providers bind by the @Seek
        ' name.
        If myDatabasetype = 0 Then mParam = "?"
        If RadioButton1.Checked = True Then
            mQuery = "Select * From Personcode Where Personname Like " & mParam & " And Prguser = 'Y' Order By Personcode"
        End If
        If RadioButton2.Checked = True Then
            mQuery = "Select * From Personcode Where Personcode Like " & mParam & " And Prguser = 'Y' Order By Personcode"
        End If

        Try
            With myConn
                ' The connection is shared, so it may still be open from earlier use and is reset
                ' before the new connection string is set.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mQuery, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mQuery, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mQuery, myConn)
            End Select
            ' The text is wrapped in % for a contains match: "01" becomes "%01%", and an empty box
            ' gives "%%", listing every user row.
            myAdapter.SelectCommand.Parameters.AddWithValue(mParam, "%" & TxtSeek.Text & "%")

            ds = New DataSet
            myAdapter.Fill(ds, "Personcode")
            GridControl.DataSource = ds.Tables("Personcode")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Closed here too so a failed query does not leave the shared connection open.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        TxtSeek.Focus()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' On an empty grid no value is read, but the form still closes with the result left empty.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Personcode")
        End If
        Me.Close()
    End Sub

    Private Sub Frm_seekusercode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Enter and Down move focus forward like Tab, and Up moves it back with Shift+Tab.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then '//Ctrl-L
            ' Ctrl-L opens the language editor for this form, passing the form name through the
            ' same shared parameter used for results.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frmlanguage As New Frm_language
                frmlanguage.Location = New Point(129, 101)
                frmlanguage.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seekusercode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is already handled as Tab in KeyDown, so the key press is marked handled and not
        ' processed again.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
End Class
