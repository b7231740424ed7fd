''' <summary>
''' Lets the user pick a repair position from the Repairposition table and returns the choice
''' through the shared myFormParameterStrA. Load clears that value and OKData sets it just before
''' the form closes. On load the form applies its language file and, when mySeekauto is "Y", fills
''' the grid with every row. The search button refills the grid with only the rows whose
''' Repairposition contains the typed text. Both queries build a provider-specific connection and
''' adapter from myDatabasetype and the shared myStrConn. F2, the add button and a grid double-click
''' all confirm the focused row.
''' </summary>
Public Class Frm_seekrepairposition

    ''' <summary>
    ''' Prefix for every database error message box. SetLanguage replaces it when the language file
    ''' has a MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekrepairposition_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward, and Up moves it back with Shift+Tab. F2 confirms the
        ' focused row, while F9 closes the form without choosing one.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            OKData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_seekrepairposition_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character handled so it is not processed further once KeyDown has
        ' already turned the key into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_seekrepairposition_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ' Cleared before any choice, so a caller reading it after the form closes sees an empty
        ' value unless OKData set one.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            ShowSeek()
        End If
    End Sub

    Public Sub SetLanguage()
        ' Looks for StartupPath\Language\<form name>.ns. If that file is absent, the texts set at
        ' design time stay unchanged.
        Dim myFilestr As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(myFilestr) = False Then Exit Sub

        Dim sr As System.IO.StreamReader = System.IO.File.OpenText(myFilestr)
        Dim mString As String
        Dim mType As String
        Try
            mString = sr.ReadLine
            Do Until mString Is Nothing
                Dim Arr() As String
                ' Each line is comma separated, and its first field names the control kind, which
                ' decides which helper applies the remaining fields.
                Arr = Split(mString, ",")
                mType = Trim(Arr(0))
                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, Arr)
                End If
                If mType = "RBT" Then
                    ShowLangRadio(Me, TabControl, Arr)
                End If
                If mType = "CMB" Then
                    ShowLangCombo(Me, TabControl, Arr)
                End If
                If mType = "FRM" Then
                    ShowLangForm(Me, Arr)
                End If
                If mType = "TST" Or mType = "TSP" Then
                    ShowLangToolStrip(Me, Arr)
                End If
                If mType = "GRD" Then
                    ShowLangGrid(Me, GridView, Arr)
                End If
                If mType = "MSG" Then
                    ' Only an ERR message line is used. Its translated text becomes the error
                    ' prefix for both queries.
                    If Arr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(Arr(1), Arr)
                    End If
                End If
                mString = sr.ReadLine
                ' Reading stops at end of file or at the first blank line, so lines after a blank
                ' one are never applied.
                If Trim(mString).Length = 0 Then
                    Exit Do
                End If
            Loop
            sr.Close()
        Finally
            If Not sr Is Nothing Then
                sr.Dispose()
            End If
        End Try

    End Sub

    Private Sub ShowSeek()
        Dim mDs As DataSet
        Dim mSql As String

        ' Code 0 selects OleDb, 1 selects SqlClient and 2 selects MySql. The same codes pick the
        ' matching adapter after the connection opens.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Try
            With myConn
                ' Closing first lets the shared connection, if it is still open, take the
                ' connection string again before reopening.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select  *  From Repairposition "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select

            mDs = New DataSet
            myAdapter.Fill(mDs, "Repairposition")
            ' The grid binds to the freshly filled table, and OKData later reads the
            ' Repairposition column of its focused row.
            GridControl.DataSource = mDs.Tables("Repairposition")
            myConn.Close()
        Catch ex As Exception
            ' Any failure while opening, querying or filling is shown with the language-dependent
            ' prefix, and the connection is then closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnSeekcode_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekcode.Click
        Dim mDs As DataSet
        Dim mSql As String

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select  *  From Repairposition  Where Repairposition Like @Des "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    ' The text is wrapped in % for a substring match, so typing "ab" sends "%ab%"
                    ' and an empty box sends "%%". OleDb binds positional ? markers, so @Des is
                    ' swapped for ? and the parameter name only labels it. SqlClient and MySql
                    ' bind @Des by name.
                    Dim mOleDbCmd As New OleDb.OleDbCommand(Replace(mSql, "@Des", "?"), myConn)
                    mOleDbCmd.Parameters.AddWithValue("@Des", "%" & TxtDes.Text & "%")
                    myAdapter.SelectCommand = mOleDbCmd
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    Dim mSqlCmd As New SqlClient.SqlCommand(mSql, myConn)
                    mSqlCmd.Parameters.AddWithValue("@Des", "%" & TxtDes.Text & "%")
                    myAdapter.SelectCommand = mSqlCmd
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    Dim mMySqlCmd As New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    mMySqlCmd.Parameters.AddWithValue("@Des", "%" & TxtDes.Text & "%")
                    myAdapter.SelectCommand = mMySqlCmd
            End Select

            mDs = New DataSet
            myAdapter.Fill(mDs, "Repairposition")
            GridControl.DataSource = mDs.Tables("Repairposition")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripAdd_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripAdd.Click
        ' The toolbar add button, F2 and a grid double-click all confirm through the same routine.
        OKData()
    End Sub

    Private Sub GridView_DoubleClick(sender As System.Object, e As System.EventArgs) Handles GridView.DoubleClick
        OKData()
    End Sub
    Private Sub OKData()
        Try
            ' Takes the Repairposition value of the focused grid row as the result. The form
            ' closes whether or not reading it throws; on failure the caller keeps the value that
            ' was set earlier.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Repairposition")
            Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try

    End Sub

End Class
