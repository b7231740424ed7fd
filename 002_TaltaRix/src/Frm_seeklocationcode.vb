' A lookup form that searches the Locationcode table by description or by code and returns the
' chosen code through the shared myFormParameterStrA. On load it applies text from a language file
' for this form, clears the inputs and resets myFormParameterStrA. If mySeekauto is "Y", it then
' searches at once. SeekData picks the connection, adapter and parameter style from myDatabasetype
' and binds the result table to the grid. A double-click stores the focused row's Locationcode and
' closes the form, so callers read myFormParameterStrA after it closes.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_seeklocationcode
    ''' <summary>
    ''' Prefix for error messages shown by SeekData. SetLanguage replaces it when the language file
    ''' has an MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seeklocationcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' Reset so that no value from an earlier form is returned unless a row is double-clicked
        ' or Ctrl+L sets it again.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub
    Sub SetLanguage()
        Dim pFileLanguage As String
        ' The file is named after the form and sits in the Language folder under the startup path.
        ' If it is absent, the controls keep their designer text.
        pFileLanguage = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(pFileLanguage) Then Exit Sub
        Using objRead As System.IO.StreamReader = System.IO.File.OpenText(pFileLanguage)
            Dim strRead As String
            strRead = objRead.ReadLine
            Dim strArr() As String
            Dim strType As String
            While Not strRead Is Nothing
                ' Each line is comma-separated, with the element type in the first field. The
                ' whole array goes to the matching ShowLang helper, and lines with other types are
                ' ignored.
                strArr = Split(strRead, ",")
                strType = Trim(strArr(0))
                If strType = "LAB" Or strType = "BTN" Or strType = "CHB" Or _
                   strType = "TOT" Or strType = "GRB" Or strType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strArr)
                End If
                If strType = "RBT" Then
                    ShowLangRadio(Me, TabControl, strArr)
                End If
                If strType = "CMB" Then
                    ShowLangCombo(Me, TabControl, strArr)
                End If
                If strType = "FRM" Then
                    ShowLangForm(Me, strArr)
                End If
                If strType = "TST" Or strType = "TSP" Then
                    ShowLangToolStrip(Me, strArr)
                End If
                If strType = "GRD" Then
                    ShowLangGrid(Me, GridView, strArr)
                End If
                If strType = "MSG" Then
                    If strArr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                End If
                strRead = objRead.ReadLine
                ' Trim of Nothing gives an empty string, so reading stops at end of file as well
                ' as at the first blank line.
                If Trim(strRead).Length = 0 Then Exit While
            End While
            objRead.Close()
        End Using
    End Sub
    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(sender As Object, e As EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub
    Private Sub Frm_seeklocationcode_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Dim openFrmEntry As Frm_language
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down move focus forward, and Up moves it back, by sending Tab or
            ' Shift+Tab.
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
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L opens the language editor for this form, passing the form name through
            ' myFormParameterStrA. It does nothing when myVersion is "SS".
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            openFrmEntry = New Frm_language
            openFrmEntry.Location = New Point(129, 101)
            openFrmEntry.ShowDialog()
        End If

    End Sub

    Private Sub Frm_seeklocationcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter as handled so it is not also processed as a character after KeyDown has
        ' turned it into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub BtnSeek_Click(sender As Object, e As EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub
    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim mySql As String
        Dim pSeekParam As String
        mySql = ""
        ' OleDb binds the positional ? placeholder, while SqlClient and MySQL bind by the name
        ' @Seek.
        If myDatabasetype = 0 Then
            pSeekParam = "?"
        Else
            pSeekParam = "@Seek"
        End If
        ' RadioButton1 searches descriptions and RadioButton2 searches codes, and both sort by
        ' code. If neither were checked, mySql would stay empty; ClearText checks RadioButton1.
        If RadioButton1.Checked Then
            mySql = "Select * From Locationcode Where Locationdes Like " & pSeekParam & " Order By Locationcode"
        End If
        If RadioButton2.Checked Then
            mySql = "Select * From Locationcode Where Locationcode Like " & pSeekParam & " Order By Locationcode"
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    Dim pOleCommand As New OleDbCommand(mySql, myConn)
                    ' The text is wrapped in % wildcards so it matches anywhere. For example,
                    ' typing A1 searches for %A1%, and an empty box matches every row.
                    pOleCommand.Parameters.AddWithValue(pSeekParam, "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = pOleCommand
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    Dim pSqlCommand As New SqlClient.SqlCommand(mySql, myConn)
                    pSqlCommand.Parameters.AddWithValue(pSeekParam, "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = pSqlCommand
                Case 2
                    myAdapter = New MySqlDataAdapter
                    Dim pMySqlCommand As New MySqlCommand(mySql, myConn)
                    pMySqlCommand.Parameters.AddWithValue(pSeekParam, "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = pMySqlCommand
            End Select
            Dim myDataSet As New DataSet
            ' Fill creates a table named Locationcode in a new DataSet, and binding it replaces
            ' any earlier grid results.
            myAdapter.Fill(myDataSet, "Locationcode")

            GridControl.DataSource = myDataSet.Tables("Locationcode")
            myConn.Close()
        Catch ex As Exception
            ' On any failure, the prefix plus the exception message is shown and the connection is
            ' closed. The grid keeps its previous data.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub GridView_DoubleClick(sender As Object, e As EventArgs) Handles GridView.DoubleClick
        ' With no rows, the form simply closes, leaving myFormParameterStrA as it was.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Locationcode")
        End If
        Me.Close()
    End Sub
End Class
