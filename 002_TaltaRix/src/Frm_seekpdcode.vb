''' <summary>
''' Lets the user search the Pdcode table by description or by code, then pick one row and hand its
''' Pdcode back through the shared myFormParameterStrA. Load builds and applies the language file,
''' clears the inputs and resets the shared result, then searches at once when mySeekauto is Y.
''' SeekData opens a connection of the kind chosen by myDatabasetype, runs a parameterised LIKE
''' query and binds the result to the grid. A double-click on the grid stores the focused code and
''' closes the form. Keys F4, F7 and F9 do the same as the clear, seek and exit actions.
''' </summary>
Public Class Frm_seekpdcode
    ''' <summary>
    ''' Prefix shown before the exception text in SeekData; SetLanguage replaces it when the
    ''' language file has a MSG line whose second field is ERR.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    '---Get Grid Column---'
    Private Sub Frm_seekpdcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---Create File Language---'
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        '---Set Up Language---'
        Call SetLanguage()
        ClearText()
        ' Reset so that a caller reading the shared result after the form closes sees an empty
        ' string unless a row was double-clicked.
        myFormParameterStrA = ""

        ' The search box has just been cleared, so the automatic search uses the pattern %% and
        ' lists every row.
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    Public Sub SetLanguage()
        Dim Filename As String
        Dim mText As String
        Dim strInputRecord As String
        Dim strRecord() As String
        Dim strFlag As String
        ' The file is named after the form, so each form reads its own translations; when the file
        ' is absent the designer texts stay.
        Filename = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(Filename) Then
            Exit Sub
        End If
        Using oStreamReader As System.IO.StreamReader = System.IO.File.OpenText(Filename)
            strInputRecord = oStreamReader.ReadLine
            Do While Not strInputRecord Is Nothing
                strRecord = Split(strInputRecord, ",")
                ' The first comma-separated field is a tag that picks which helper applies the
                ' rest of the record.
                strFlag = Trim(strRecord(0))
                If strFlag = "LAB" Or strFlag = "BTN" Or strFlag = "CHB" Or strFlag = "TOT" Or strFlag = "GRB" Or strFlag = "TAB" Then
                    '---Label,Button,Checkbox,Groupbox,Tabpage---'
                    Call ShowLangText(Me, TabControl, ToolTip, strRecord)
                End If
                If strFlag = "RBT" Then
                    '---Radiobox in frame---'
                    Call ShowLangRadio(Me, TabControl, strRecord)
                End If
                If strFlag = "CMB" Then
                    '---Combobox---'
                    Call ShowLangCombo(Me, TabControl, strRecord)
                End If
                If strFlag = "FRM" Then
                    Call ShowLangForm(Me, strRecord)
                End If
                If strFlag = "TST" Or strFlag = "TSP" Then
                    Call ShowLangToolStrip(Me, strRecord)
                End If
                If strFlag = "GRD" Then
                    Call ShowLangGrid(Me, GridView, strRecord)
                End If
                If strFlag = "MSG" Then
                    '---Messagebox---'
                    If strRecord(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strRecord(1), strRecord)
                    End If
                End If
                strInputRecord = oStreamReader.ReadLine
                ' Reading stops at the first blank line or at end of file, since Trim of Nothing
                ' gives an empty string.
                If Trim(strInputRecord).Length() = 0 Then
                    Exit Do
                End If
            Loop
            oStreamReader.Close()
        End Using
    End Sub

    '---Exit Form---'
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub

    '---Clear Text---'
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    '--- Assign Key Buttom ---'
    Private Sub Frm_seekpdcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Frmlangid As Frm_language
        ' Enter and Down move focus forward by sending Tab, and Up moves focus back by sending
        ' Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F4 Then
                ClearText()
            End If
            If e.KeyCode = Keys.F7 Then
                SeekData()
            End If
            If e.KeyCode = Keys.F9 Then
                Close()
            End If
            ' The = binds tighter than And, so this tests the Control modifier together with the L
            ' key.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion = "SS" Then
                    Exit Sub
                End If
                ' The language editor learns which form to edit through the same shared variable
                ' that carries search results.
                myFormParameterStrA = Me.Name
                Frmlangid = New Frm_language
                Frmlangid.Location = New System.Drawing.Point(129, 101)
                Frmlangid.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seekpdcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character, which KeyDown has already turned into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    '---Seek Data---'
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mySqlStr As String = ""
        Dim ds As DataSet
        Dim mSeekParam As String = "@Seek"
        ' OleDb takes positional ? placeholders, while the SQL Server and MySQL providers take the
        ' named @Seek.
        If myDatabasetype = 0 Then mSeekParam = "?"

        If RadioButton1.Checked = True Then
            mySqlStr = "Select * From Pdcode Where Pddes Like " & mSeekParam & " Order By Pdcode"
        End If
        If RadioButton2.Checked = True Then
            mySqlStr = "Select * From Pdcode Where Pdcode Like " & mSeekParam & " Order By Pdcode"
        End If
        Try
            With myConn
                ' myConn is shared, so any open state left over is closed before the connection
                ' string is set.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
            End Select
            ' Wrapping the text in % matches it anywhere in the field; typing AB gives %AB%, which
            ' finds a code such as XABY. The value is passed as a parameter and is not spliced
            ' into the SQL.
            myAdapter.SelectCommand.Parameters.AddWithValue(mSeekParam, "%" & TxtSeek.Text & "%")
            ds = New DataSet
            myAdapter.Fill(ds, "Pdcode")
            GridControl.DataSource = ds.Tables("Pdcode")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Closing here as well keeps the shared connection from staying open after a failed
            ' query.
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' With an empty grid the result stays as set on load, so the form closes with no
        ' selection.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Pdcode")
        End If
        Close()
    End Sub

End Class
