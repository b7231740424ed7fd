''' <summary>
''' Lookup dialog over the Layer table (storage layer codes), opened from Frm_stcode. The
''' chosen code is handed back in myFormParameterStrA.
''' </summary>
Public Class Frm_seeklayer

    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    ''' <summary>
    ''' KeyPreview is set in the designer, so the form sees these keys before the focused control.
    ''' Enter and Down move focus forward, Up moves it back, F2 takes the focused row and F9 closes.
    ''' </summary>
    Private Sub Frm_seeklayer_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            OKData()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L hands this form's name to the language window through the shared parameter.
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim frm As New Frm_language
            frm.Location = New Point(129, 101)
            frm.ShowDialog()
        End If
    End Sub

    Private Sub Frm_seeklayer_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown already turns Enter into Tab, so the Enter character is swallowed here.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_seeklayer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ' Cleared on load: Frm_stcode writes whatever this holds into its grid, so closing without
        ' a pick hands back an empty code.
        myFormParameterStrA = ""
        ' With mySeekauto "Y" the grid fills on open; the box is empty, so every code is listed.
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    Public Sub SetLanguage()
        Dim myFilestr As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(myFilestr) = False Then Exit Sub

        Using sr As System.IO.StreamReader = System.IO.File.OpenText(myFilestr)
            Dim mString As String
            Dim mType As String
            mString = sr.ReadLine
            Do Until mString Is Nothing
                Dim Arr() As String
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
                    If Arr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(Arr(1), Arr)
                    End If
                End If
                mString = sr.ReadLine
                ' Reading stops at the first blank line or at end of file.
                If Trim(mString).Length = 0 Then
                    Exit Do
                End If
            Loop
            sr.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Lists the codes that contain the text in TxtDes; an empty box lists them all.
    ''' </summary>
    Private Sub SeekData()
        Dim mDs As DataSet
        Dim mSql As String

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Layer Where Layer Like @Des Order By Layer"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    ' OleDb binds positional ? markers, so only the order of the parameters counts.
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
            myAdapter.Fill(mDs, "Layer")
            GridControl.DataSource = mDs.Tables("Layer")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeekcode_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekcode.Click
        SeekData()
    End Sub

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripAdd_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripAdd.Click
        OKData()
    End Sub

    Private Sub GridView_DoubleClick(sender As System.Object, e As System.EventArgs) Handles GridView.DoubleClick
        OKData()
    End Sub

    ''' <summary>
    ''' Reached from F2, the toolbar button and a grid double-click. With an empty grid the form
    ''' closes and the caller keeps the empty value set in Load.
    ''' </summary>
    Private Sub OKData()
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Layer")
        End If
        Me.Close()
    End Sub

End Class
