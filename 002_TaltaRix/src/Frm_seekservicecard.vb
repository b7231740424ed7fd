' Lets the user look up service card headers by customer name, reference number, contract start
' date range, phone/fax/mobile or card number, optionally filtered by card status, and shows the
' matches in a grid. On load the form applies language text, resets its inputs and, when the
' shared auto-search setting is "Y", searches at once. Each search builds SQL with driver-specific
' parameter markers, opens the shared connection and fills the grid. Double-clicking a row puts
' its Cardno in the shared myFormParameterStrA and closes the form, so the caller reads the chosen
' card from that variable.
Imports System.Data.OleDb 
Imports MySql.Data.MySqlClient
Public Class Frm_seekservicecard
    ''' <summary>
    ''' Prefix for the search error box; a MSG line with ERR in the language file replaces it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekservicecard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' Emptied first so that a caller sees "" if the form closes without a row being picked.
        myFormParameterStrA = ""
        If myModule.mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub
    ''' <summary>
    ''' Reads the form's .ns language file one comma-separated line at a time and passes each line
    ''' to a helper chosen by its first field. Nothing changes if the file does not exist.
    ''' </summary>
    Public Sub SetLanguage()
        Dim strLanguageFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(strLanguageFile) Then
            Exit Sub
        End If
        Dim line As String
        Dim strT As String
        Dim objReader As System.IO.StreamReader
        Dim strArr() As String
        ' Cleared before reading, so ClearText's SelectedIndex = 0 afterwards depends on the file
        ' putting at least one item back.
        ComboStatus.Items.Clear()
        objReader = System.IO.File.OpenText(strLanguageFile) 'read lang file
        Try
            line = objReader.ReadLine()
            Do Until line Is Nothing
                strArr = Split(line, ",") 'แยกแถวให้เป็น Array
                strT = Trim(strArr(0)) 'strT เก็บ Identifier Code
                If strT = "LAB" Or  strT = "BTN" Or strT = "CHB" Or strT = "TOT" Or strT = "GRB" Or strT = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strArr)
                End If
                If strT = "RBT" Then
                    ShowLangRadio(Me, TabControl, strArr)
                End If
                If strT = "CMB" Then
                    ShowLangCombo(Me, TabControl, strArr)
                End If
                If strT = "FRM" Then
                    ShowLangForm(Me, strArr)
                End If
                If strT = "TST" Or strT = "TSP" Then
                    ShowLangToolStrip(Me, strArr)
                End If
                If strT = "GRD" Then
                    ShowLangGrid(Me, GridView, strArr)
                End If
                If strT = "MSG" Then
                    ' Only the ERR message is kept, because it is the one SeekData shows.
                    If strArr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                End If
                line = objReader.ReadLine()
                ' Trim turns Nothing into "", so this check ends the loop at the end of the file
                ' as well as at the first blank line.
                If Trim(line).Length = 0 Then
                    Exit Do
                End If
                
            Loop
            objReader.Close()
        Finally
            If Not objReader Is Nothing Then
                objReader.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard navigation: Enter and Down move focus forward and Up moves it back. F4 clears, F7
    ''' searches and F9 closes.
    ''' </summary>
    Private Sub Frm_seekservicecard_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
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
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F7 Then
            SeekData()
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        ' Ctrl+L opens the language editor for this form, except in the "SS" version. The form
        ' name is passed to it through the shared parameter.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then

            Else
                myFormParameterStrA = Me.Name
                Dim FormA As New Frm_language
                FormA.Location = New Point(129, 101)
                FormA.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swallows the Enter character after KeyDown has turned the key into a Tab, so the focused
    ''' control does not also receive it.
    ''' </summary>
    Private Sub Frm_seekservicecard_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(sender As Object, e As EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to a name search with no status filter and today's dates, hiding the date
    ''' pickers.
    ''' </summary>
    Private Sub ClearText()
        TxtSeek.Text = ""
        LbBeginday.Visible = False
        LbEndday.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtSeek.Visible = True
        ComboStatus.SelectedIndex = 0
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub BtnSeek_Click(sender As Object, e As EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Function SeekParam(ByVal seekParams As List(Of String), ByVal value As String) As String
        seekParams.Add(value)
        If myModule.myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@p" & (seekParams.Count - 1).ToString()
    End Function

    ''' <summary>
    ''' Builds the query for the checked radio button. It then recreates the shared connection for
    ''' the configured database type, binds the collected values and fills the grid. Text criteria
    ''' match anywhere in the column through surrounding % wildcards.
    ''' </summary>
    Private Sub SeekData()
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDbConnection
            Case 1
                myModule.myConn = New SqlClient.SqlConnection
            Case 2
                myModule.myConn = New MySqlConnection
        End Select
        Dim strSql As String
        Dim DS As DataSet
        Dim seekParams As New List(Of String)
        If RadioButton1.Checked = True Then
            strSql = "Select * From Servicecardhead Where  Arname Like " & SeekParam(seekParams, "%" & TxtSeek.Text & "%") & "  "
            ' Index 0 of ComboStatus means any status. Otherwise the first character of the item
            ' text is compared with Cardstatus.
            If ComboStatus.SelectedIndex > 0 Then
                strSql = strSql & " And Cardstatus =" & SeekParam(seekParams, Mid(ComboStatus.Text, 1, 1)) & " "
            End If
            strSql = strSql & " Order By Cardno"
        End If
        If RadioButton2.Checked = True Then
            strSql = "Select * From Servicecardhead Where  Refno Like " & SeekParam(seekParams, "%" & TxtSeek.Text & "%") & "  "
            strSql = strSql & " Order By Cardno"
        End If

        If RadioButton3.Checked = True Then
            ' Dates are put into the SQL text by SeekDate and are not added to seekParams, so only
            ' the status value, when chosen, is a parameter here.
            strSql = "Select * From Servicecardhead Where Begincontract  Between " & SeekDate(TxtBeginday.DateTime) & " "
            strSql = strSql & " And  " & SeekDate(TxtEndday.DateTime) & " "
            If ComboStatus.SelectedIndex > 0 Then
                strSql = strSql & " And Cardstatus =" & SeekParam(seekParams, Mid(ComboStatus.Text, 1, 1)) & " "
            End If
            strSql = strSql & " Order By Cardno"
        End If


        If RadioButton4.Checked = True Then
            ' The three phone columns are ORed inside parentheses, so an added status condition
            ' applies to the whole group. With a status chosen, the parameters are Artel @p0,
            ' Arfax @p1, Armobile @p2 and Cardstatus @p3.
            strSql = "Select * From Servicecardhead Where (Artel  Like " & SeekParam(seekParams, "%" & TxtSeek.Text & "%") & "  Or "
            strSql = strSql & " Arfax  Like " & SeekParam(seekParams, "%" & TxtSeek.Text & "%") & "  Or Armobile  Like " & SeekParam(seekParams, "%" & TxtSeek.Text & "%") & ")  "
            If ComboStatus.SelectedIndex > 0 Then
                strSql = strSql & " And Cardstatus =" & SeekParam(seekParams, Mid(ComboStatus.Text, 1, 1)) & " "
            End If
            strSql = strSql & " Order By Cardno"
        End If

        If RadioButton5.Checked = True Then
            strSql = "Select * From Servicecardhead Where  Cardno Like " & SeekParam(seekParams, "%" & TxtSeek.Text & "%") & "  "
            If ComboStatus.SelectedIndex > 0 Then
                strSql = strSql & " And Cardstatus =" & SeekParam(seekParams, Mid(ComboStatus.Text, 1, 1)) & " "
            End If
            strSql = strSql & " Order By Cardno "
        End If
        Try
            ' Any connection left open by an earlier call is closed first, so the connection
            ' string can be set again.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myModule.myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
            End Select
            ' Parameters are added in the order SeekParam produced them. OleDb matches "?" by
            ' position and ignores the names, while SqlClient and MySQL match them by the names
            ' "@p" + i.
            For i As Integer = 0 To seekParams.Count - 1
                myAdapter.SelectCommand.Parameters.AddWithValue("@p" & i.ToString(), seekParams(i))
            Next
            DS = New DataSet
            ' The rows go into a new table named Servicecardhead, and the grid is bound to that
            ' table, replacing earlier results.
            myAdapter.Fill(DS, "Servicecardhead")
            GridControl.DataSource = DS.Tables("Servicecardhead")
            myConn.Close()
        Catch ex As Exception
            ' The connection is closed on failure too, so the next search starts from a closed
            ' state.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the Cardno only when the grid has rows. The form closes either way, and with no rows
    ''' the shared value stays as Load left it.
    ''' </summary>
    Private Sub GridView_DoubleClick(sender As Object, e As EventArgs) Handles GridView.DoubleClick
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Cardno")
        Me.Close()
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    ''' <summary>
    ''' Only the date-range search uses the begin and end pickers. It hides the text box that the
    ''' other four search modes share.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        LbBeginday.Visible = True
        LbEndday.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
End Class
