' Lets a user filter the Programlog table by date range, system event and event-data code, then
' view, print, design a report over, or bulk-delete the matching rows. On load it applies
' translated captions from a language file, reads this user's permission row for the form, then
' fills both filter combos and resets the dates to today, which triggers the first search. Every
' database action creates a fresh connection of the kind selected by myDatabasetype, opens it with
' myStrConn and closes it before returning. The shared myConn, myCmd, mySqldr, myAdapter and myTr
' are reassigned by each action. Seek, print and delete each build the same WHERE clause from the
' controls, so a filter change has to be made in all three.
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors
Public Class Frm_programlog
    ''' <summary>
    ''' Permission flags start as "Y", so a user with no Permission row keeps every action; only an
    ''' exact "N" (after upper-casing) disables anything.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False

    ''' <summary>
    ''' Built-in Thai messages used in dialogs; SetLanguage replaces them from MSG lines tagged ERR,
    ''' DEL or NFD.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    ''' <summary>
    ''' Captions are applied before Me.Text is stored in mFormtext, so it holds the translated
    ''' title. The permission check runs before ClearText, because ClearText immediately searches
    ''' the database.
    ''' </summary>
    Private Sub Frm_programlog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()

        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
    Private Sub SetLanguage()
        Dim mFilename As String
        Dim mStreamreader As System.IO.StreamReader
        Dim StrText As String
        Dim mLine As String
        Dim mstr() As String
        Dim mcase As String

        ' Looks for Language\<form name>.ns beside the executable; if it is absent, the designer
        ' captions and default messages stay.
        mFilename = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mFilename) Then
            Exit Sub
        End If
        mStreamreader = System.IO.File.OpenText(mFilename)

        Try
            StrText = mStreamreader.ReadLine
            Do While Not StrText Is Nothing
                ' Each line is comma-separated and its first field is a tag choosing which helper
                ' applies it; lines with unknown tags are skipped.
                mstr = Split(StrText, ",")
                mcase = Trim(mstr(0))
                If mcase = "LAB" Or mcase = "BTN" Or mcase = "CHB" Or mcase = "TOT" Or mcase = "GRB" Or mcase = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mstr)

                ElseIf mcase = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mstr)

                ElseIf mcase = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mstr)

                ElseIf mcase = "FRM" Then
                    Call ShowLangForm(Me, mstr)

                ElseIf mcase = "TST" Or mcase = "TSP" Then
                    Call ShowLangToolStrip(Me, mstr)

                ElseIf mcase = "GRD" Then
                    Call ShowLangGrid(Me, GridView, mstr)

                ElseIf mcase = "MSG" Then
                    ' For MSG lines the second field selects which message variable to overwrite.
                    If mstr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mstr(1), mstr)
                    If mstr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mstr(1), mstr)
                    If mstr(1) = "ERR" Then mErrorMsg = ShowLangMSG(mstr(1), mstr)
                End If
                StrText = mStreamreader.ReadLine
                ' Reading stops at the first blank line even if more lines follow; at end of file
                ' ReadLine returns Nothing, Trim turns that into an empty string, and the loop
                ' ends here too.
                If Trim(StrText).Length = 0 Then
                    Exit Do
                End If
            Loop
            mStreamreader.Close()
        Finally
            ' Disposes the reader even when a helper throws partway through the file.
            If Not mStreamreader Is Nothing Then
                DirectCast(mStreamreader, IDisposable).Dispose()
            End If
        End Try
    End Sub
    Private Sub CleckPermission()
        ' 0 is OleDb, 1 is SQL Server, 2 is MySQL; any other value assigns no new connection or
        ' command here.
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
        Dim mStr As String = ""
        Dim mFn As String

        mFn = Me.Name
        Try
            ' The connection string cannot be replaced while the connection is open, so any open
            ' one is closed first.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' Single quotes in the user code are doubled; the form is identified by its Name, the
            ' same key the language file uses.
            mStr = "Select * From Permission Where Usercode='" & Replace(myUserCode, "'", "''") & "' "
            mStr = mStr & "And Formname='" & mFn & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read; if there is none, the flags keep their "Y"
            ' defaults.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Only the delete, print and design buttons are disabled. DeleteData and PrintData
                ' check the same flags again, so the function keys obey them too. mCanopen,
                ' mCanadd and mCanedit disable no control here.
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Rebuilds both combo lists, sets both dates to today and selects the "All" entry of each
    ''' combo, which leaves no event filter.
    ''' </summary>
    Private Sub ClearText()
        Call SetEvent()
        TxtBeginday.DateTime = Now
        TxtEndday.DateTime = Now
        ' SetEvent cleared the items, leaving SelectedIndex at -1, so setting 0 raises
        ' SelectedIndexChanged and runs SeekData. That search sees ComboEventdata still at -1,
        ' whose empty text gives an empty code. The next line triggers a second search with both
        ' combos on "All".
        ComboSystemevent.SelectedIndex = 0
        ComboEventdata.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Fills ComboSystemevent with every distinct Systemevent value, led by an "All" entry at index
    ''' 0, and fills ComboEventdata with the fixed list of event codes.
    ''' </summary>
    Private Sub SetEvent()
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
        Dim mStr As String = ""

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' GROUP BY yields each Systemevent once, in sorted order.
            mStr = "Select  Systemevent From Programlog " & _
                   " Group by Systemevent " & _
                   " Order By Systemevent "


            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboSystemevent.Items.Clear()
            ' The "All" label depends on myLanguage; the filter code recognises both spellings as
            ' meaning no event filter.
            If myLanguage = "TH" Then
                ComboSystemevent.Items.Add("ทั้งหมด")
            Else
                ComboSystemevent.Items.Add("All")
            End If

            Do While mySqldr.Read()
                ComboSystemevent.Items.Add(mySqldr.Item("Systemevent"))
            Loop
            mySqldr.Close()

            ' Entries after "All" start with a one-letter code; for example "E = Edit" filters
            ' Eventdata on the prefix "E".
            ComboEventdata.Items.Clear()
            If myLanguage = "TH" Then
                ComboEventdata.Items.Add("ทั้งหมด")
                ComboEventdata.Items.Add("A = Add")
                ComboEventdata.Items.Add("E = Edit")
                ComboEventdata.Items.Add("D = Delete")
                ComboEventdata.Items.Add("P = Print")
                ComboEventdata.Items.Add("S = Design")
            Else
                ComboEventdata.Items.Add("All")
                ComboEventdata.Items.Add("A = Add")
                ComboEventdata.Items.Add("E = Edit")
                ComboEventdata.Items.Add("D = Delete")
                ComboEventdata.Items.Add("P = Print")
                ComboEventdata.Items.Add("S = Design")
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down arrow move to the next control by sending Tab, and Up sends Shift+Tab. The
    ''' function keys mirror the toolbar: F3 delete, F4 clear, F5 preview, F6 design, F7 search, F9
    ''' close. These only reach the form while KeyPreview is on.
    ''' </summary>
    Private Sub Frm_programlog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim frm As Frm_language

        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F3 Then Call DeleteData()
            If e.KeyCode = Keys.F4 Then Call ClearText()
            If e.KeyCode = Keys.F5 Then Call PrintData("P")
            If e.KeyCode = Keys.F6 Then Call PrintData("D")
            If e.KeyCode = Keys.F7 Then Call SeekData()
            If e.KeyCode = Keys.F9 Then Me.Close()

            ' Comparison binds tighter than And, so this reads as Control held and key L. It opens
            ' the language editor and passes this form's name through myFormParameterStrA, except
            ' when myVersion is "SS".
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    frm = New Frm_language
                    frm.Location = New System.Drawing.Point(129, 101)
                    frm.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_programlog_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter's character is marked as handled, so the focused control does not also act on it
        ' after KeyDown has turned the key into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' While the grid has focus, form-level key handling is turned off so Enter and the arrows
        ' work inside the grid; GridView_KeyDown supplies the function keys instead.
        KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    ''' <summary>
    ''' After confirmation, deletes every Programlog row that matches the current filters, inside
    ''' one transaction. Then ClearText rebuilds the lists, so system events with no rows left drop
    ''' out of the combo.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub '/// Check Permission

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        '/// Select  Database Type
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
        Dim mStr As String = ""
        Dim mEventdata As String
        Dim mSystemevent As String

        Try
            Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSystemevent = ""
            ' An "All" selection in either language gives an empty prefix, so LIKE '%' matches any
            ' non-null value. A chosen value such as "Login" becomes LIKE 'Login%', which also
            ' matches longer names that start with it.
            If ComboSystemevent.Text = "ทั้งหมด" Or ComboSystemevent.Text = "All" Then
                mSystemevent = ""
            Else
                mSystemevent = ComboSystemevent.Text
            End If
            If ComboEventdata.SelectedIndex = 0 Then
                mEventdata = ""
            Else
                mEventdata = Mid(ComboEventdata.Text, 1, 1)
            End If

            ' BETWEEN includes both end dates; dates pass through SeekDate before going into the
            ' SQL text.
            mStr = "Delete From Programlog Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
            mStr = mStr & "And " & SeekDate(TxtEndday.DateTime) & " And Systemevent  Like '" & Replace(mSystemevent, "'", "''") & "%' "
            mStr = mStr & "And Eventdata  Like '" & mEventdata & "%' "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The commit happens before ClearText, so the refreshed lists and grid reflect the
            ' deletion.
            myTr.Commit()
            myConn.Close()
            Call ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' A failed rollback is ignored, so the Finally block still resets the cursor and
            ' closes the connection.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' Argument "P" previews the report and any other value opens the report designer; each route
    ''' first checks its own permission flag.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub '/// Check Permission
        Else
            If mCandesign = "N" Then Exit Sub '/// Check Permission
        End If

        '/// Select  Database Type
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim report As New StiReport
        Dim filename As String = myReportPath & "\Rep_programlog.mrt"
        Dim mStr As String = ""
        Dim myData As DataSet
        Dim mSystemevent As String = ""
        Dim mEventdata As String = ""

        ' The same filter rules as SeekData, so the report holds exactly the rows shown in the
        ' grid for the same control values.
        If ComboSystemevent.Text = "ทั้งหมด" Or ComboSystemevent.Text = "All" Then
            mSystemevent = ""
        Else
            mSystemevent = ComboSystemevent.Text
        End If
        If ComboEventdata.SelectedIndex = 0 Then
            mEventdata = ""
        Else
            mEventdata = Mid(ComboEventdata.Text, 1, 1)
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mStr = "Select * From Programlog Where Days Between " & SeekDate(TxtBeginday.DateTime) & _
                   " And " & SeekDate(TxtEndday.DateTime) & _
                   " And Systemevent  Like '" & Replace(mSystemevent, "'", "''") & "%' And Eventdata  Like '" & mEventdata & "%' " & _
                   " Order by Days,Times,Systemevent,Eventdata"


            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mStr, myConn)
            End Select

            myData = New DataSet
            myAdapter.Fill(myData, "Programlog")

            ' Only preview stops on an empty result; the designer still opens with no rows so the
            ' layout can be edited.
            If mChkprintdata = "P" Then
                If myData.Tables("Programlog").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            report.ScriptLanguage = StiReportLanguageType.VB
            ' The layout comes from Rep_programlog.mrt under myReportPath and is compiled before
            ' the named report values below are set.
            report.Load(filename)
            report.Compile()

            If myLanguage = "TH" Then
                report("Showcondition") = "ตั้งแต่วันที่ : " & TxtBeginday.DateTime.Date & "     ถึงวันที่ : " & TxtEndday.DateTime.Date & " "
            Else
                report("Showcondition") = "Begin Date : " & TxtBeginday.DateTime.Date & "     To Date : " & TxtEndday.DateTime.Date & " "
            End If

            ' Echoes the combo texts as the user sees them, not the codes used in the query.
            report("Showcondition2") = "System Event : " & ComboSystemevent.Text & "     Event Data : " & ComboEventdata.Text & " "
            report("Companyname") = myCompanyName
            report("Printname") = myUserName

            ' The dataset's table is named Programlog by the Fill call, and that is the name under
            ' which the report receives it.
            report.RegData(myData)
            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Duplicates the form's function keys, because form-level KeyDown is off while the grid has
    ''' focus.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F7 Then Call SeekData()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub
    ''' <summary>
    ''' Any selection change reruns the search, including the ones ClearText makes while resetting
    ''' the combos.
    ''' </summary>
    Private Sub ComboSystemevent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSystemevent.SelectedIndexChanged
        Call SeekData()
    End Sub
    Private Sub ComboEventdata_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboEventdata.SelectedIndexChanged
        Call SeekData()
    End Sub
    ''' <summary>
    ''' Rebuilds the query from the date and combo filters, sorted by Days, Times, Systemevent and
    ''' Eventdata, then binds the result table to the grid. If anything fails, the error is shown
    ''' and the grid keeps its previous data.
    ''' </summary>
    Private Sub SeekData()
        '/// Select  Database Type
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mStr As String = ""
        Dim myData As DataSet
        Dim mSystemevent As String
        Dim mEventdata As String

        mSystemevent = ""
        If ComboSystemevent.Text = "ทั้งหมด" Or ComboSystemevent.Text = "All" Then
            mSystemevent = ""
        Else
            mSystemevent = ComboSystemevent.Text
        End If
        If ComboEventdata.SelectedIndex = 0 Then
            mEventdata = ""
        Else
            mEventdata = Mid(ComboEventdata.Text, 1, 1)
        End If

        ' The SQL is assembled before the connection opens; only the Systemevent text is
        ' quote-escaped, while the event code comes from the fixed combo list.
        mStr = "Select * From Programlog Where Days Between " & SeekDate(TxtBeginday.DateTime) & _
               " And " & SeekDate(TxtEndday.DateTime) & _
               " And Systemevent  Like '" & Replace(mSystemevent, "'", "''") & "%' And Eventdata  Like '" & mEventdata & "%' " & _
               " Order by Days,Times,Systemevent,Eventdata"
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mStr, myConn)
            End Select
            myData = New DataSet
            myAdapter.Fill(myData, "Programlog")

            GridControl.DataSource = myData.Tables("Programlog")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
