' Lets the user look up purchase-order header rows from the Pohead table and hand a chosen Docno
' back to the caller through the shared myFormParameterStrA. Three radio buttons pick the search
' mode: a date range on Days, or a contains-match on Apname or on Docno. SeekData builds the
' query, opens a connection for the provider chosen by myDatabaseType and binds the result to the
' grid. Double-clicking a row stores its Docno and closes the form. Load applies the language file
' first, then resets the inputs.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Public Class Frm_seekpo
    ''' <summary>
    ''' Prefix for error messages; SetLanguage replaces it when the language file has a MSG line
    ''' whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekpo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        Call ClearText()
        ' Cleared on load so a caller reading it after the form closes gets an empty string unless
        ' a row was double-clicked.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then Call SeekData()
    End Sub

    Sub SetLanguage()
        Dim mStr As String
        Dim mName As String
        Dim mIn As String
        Dim mArr() As String
        ' The language file is named after the form, so a renamed form silently loses its
        ' translations because the method exits when the file is missing.
        Dim mSrcfilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mSrcfilename) Then Exit Sub
        Using MyReader As System.IO.StreamReader = System.IO.File.OpenText(mSrcfilename)
            mStr = MyReader.ReadLine()
            Do While Not mStr Is Nothing
                ' Each line is comma-separated; the first field picks the control category and the
                ' whole array goes to the matching helper.
                mArr = Split(mStr, ",")
                mName = Trim$(mArr(0))
                If mName = "LAB" Or mName = "BTN" Or mName = "CHB" Or mName = "TOT" Or mName = "GRB" Or mName = "TAB" Then Call ShowLangText(Me, TabControl, ToolTip, mArr)
                If mName = "RBT" Then Call ShowLangRadio(Me, TabControl, mArr)
                If mName = "CMB" Then Call ShowLangCombo(Me, TabControl, mArr)
                If mName = "FRM" Then Call ShowLangForm(Me, mArr)
                If mName = "TST" Or mName = "TSP" Then Call ShowLangToolStrip(Me, mArr)
                If mName = "GRD" Then Call ShowLangGrid(Me, GridView, mArr)
                If mName = "MSG" Then
                    If mArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(mArr(1), mArr)
                End If
                mStr = MyReader.ReadLine()
                ' Stops at the first blank line; at end of file ReadLine returns Nothing and Trim$
                ' turns that into an empty string, so this also ends the loop.
                If Trim$(mStr).Length = 0 Then Exit Do
            Loop
            MyReader.Close()
        End Using
    End Sub

    Private Sub Frm_seekpo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward like Tab, and Up moves back with Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        ' Ctrl+L opens the language editor for this form, passing the form name through
        ' myFormParameterStrA, except when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim MyFrm As New Frm_language
                MyFrm.Location = New Point(129, 101)
                MyFrm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seekpo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks Enter as handled so the key that KeyDown already turned into Tab does nothing
        ' more.
        If e.KeyChar = ChrW(Keys.Return) Then e.Handled = True
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()

        TxtSeek.Text = ""
        Label01.Visible = True
        Label02.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        ' Both dates default to today, so an immediate date search returns only today's orders.
        TxtBeginday.DateTime = Now
        TxtEndday.DateTime = Now
        TxtSeek.Visible = False
        RadioButton1.Checked = True
        RadioButton1.Focus()

    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    Private Sub SeekData()
        Select Case myDatabaseType
            Case 0 : myConn = New OleDbConnection
            Case 1 : myConn = New SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select
        Dim mSQL As String = ""
        Dim mParam As String = "@Seek"
        ' OleDb uses a positional "?" placeholder, while SQL Server and MySQL take the named @Seek
        ' parameter.
        If myDatabaseType = 0 Then mParam = "?"
        ' Stays Nothing in date mode, so no parameter is added to the command below.
        Dim mSeekText As String = Nothing
        If RadioButton1.Checked = True Then
            mSQL = "Select * From Pohead Where Days  Between " & SeekDate(TxtBeginday.DateTime) & " "
            mSQL = mSQL & " And  " & SeekDate(TxtEndday.DateTime) & " Order By Docno"
        End If
        If RadioButton2.Checked = True Then
            mSQL = "Select * From Pohead Where  Apname Like " & mParam & "  "
            mSQL = mSQL & " Order By Docno"
            ' Wraps the text in % so Like matches it anywhere; for example, "123" becomes "%123%"
            ' and matches any Apname containing 123.
            mSeekText = "%" & TxtSeek.Text & "%"
        End If
        If RadioButton3.Checked = True Then
            mSQL = "Select * From Pohead Where  Docno Like " & mParam & "  "
            mSQL = mSQL & " Order By Docno"
            mSeekText = "%" & TxtSeek.Text & "%"
        End If
        Try
            With myConn
                ' The connection is reset, pointed at myStrConn and opened before the adapter is
                ' built, because the command is bound to this connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabaseType
                Case 0 : myAdapter = New OleDbDataAdapter
                    Dim mCmd As New OleDbCommand(mSQL, myConn)
                    ' Each branch builds the provider-specific command and adapter that match the
                    ' connection type created at the start of SeekData.
                    If mSeekText IsNot Nothing Then mCmd.Parameters.AddWithValue(mParam, mSeekText)
                    myAdapter.SelectCommand = mCmd
                Case 1 : myAdapter = New SqlDataAdapter
                    Dim mCmd As New SqlCommand(mSQL, myConn)
                    If mSeekText IsNot Nothing Then mCmd.Parameters.AddWithValue(mParam, mSeekText)
                    myAdapter.SelectCommand = mCmd
                Case 2 : myAdapter = New MySqlDataAdapter
                    Dim mCmd As New MySqlCommand(mSQL, myConn)
                    If mSeekText IsNot Nothing Then mCmd.Parameters.AddWithValue(mParam, mSeekText)
                    myAdapter.SelectCommand = mCmd
            End Select
            Dim mDs As New DataSet
            myAdapter.Fill(mDs, "Pohead")
            ' The grid shows the table that Fill created under the name Pohead, so its column
            ' names, such as Docno, come from the query result.
            GridControl.DataSource = mDs.Tables("Pohead")
            myConn.Close()
        Catch ex As Exception
            ' On any failure the message has the localized prefix, and the connection is closed so
            ' the next search starts fresh.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' With no rows, nothing is stored and the form still closes, so the caller sees the empty
        ' value set on load.
        If GridView.RowCount > 0 Then myFormParameterStrA = CType(GridView.GetFocusedRowCellValue("Docno"), String)
        Me.Close()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label01.Visible = True
        Label02.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False

    End Sub

    ''' <summary>
    ''' Name and document searches share the single text box, so both hide the date inputs and show
    ''' TxtSeek.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label01.Visible = False
        Label02.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label01.Visible = False
        Label02.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

End Class
