''' <summary>
''' Lets the user look up tools by description, name, serial number or code, optionally limited to
''' one storage location, and returns the picked tool through the shared myFormParameterStrA, B and
''' C values before closing. On load it applies captions from a language file, fills the location
''' combo, resets the inputs and, when mySeekauto is "Y", searches at once. SeekData fills three
''' linked grids with the same filter: tool rows from ToolcodeMain, per-location rows from
''' View_toollocation and serial rows from View_toolsn. Clicking a row in the first two grids
''' narrows the grids to its right, and a double-click on any grid writes tool code, location and
''' serial number into the shared values and closes the form. All database work goes through the
''' shared myConn, myCmd, myAdapter and mySqldr objects, whose provider is chosen from
''' myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL) before each use.
''' </summary>
Public Class Frm_seektooldata
    ''' <summary>
    ''' Prefix placed in front of every exception message this form shows; a MSG line with sub-key
    ''' ERR in the language file replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Caption of the first location entry, meaning no location filter; a MSG line with sub-key MAL
    ''' replaces it. Because it holds no '=', GetLocationcode returns Nothing for it, which SqlText
    ''' turns into an empty location pattern.
    ''' </summary>
    Dim mAll As String = "ทั้งหมด"

    Private Sub Frm_seektooldata_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The results are cleared first, so closing the form without a double-click leaves them
        ' empty.
        myFormParameterStrA = ""
        myFormParameterStrB = ""
        myFormParameterStrC = ""
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        ' SetLanguage has to run before ShowCombo, because ShowCombo adds mAll as the first
        ' location entry and would otherwise use the default text.
        Call SetLanguage()
        Call ShowCombo()
        Call ClearText()
        ' Cleared again after setup, so its value is empty whatever the calls above did with it.
        myFormParameterStrA = ""
        ' With auto-search on, the grids are filled straight away using the defaults that
        ' ClearText just set.
        If mySeekauto = "Y" Then Call SeekData()
    End Sub
    Sub SetLanguage()
        ' The language file is named after the form and sits in a Language folder beside the
        ' executable. When it is missing, the form keeps its designer captions and the default
        ' messages.
        Dim C_File As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(C_File) Then
        Else
            Using thisFile As System.IO.StreamReader = System.IO.File.OpenText(C_File)
                Dim thisString = thisFile.ReadLine
                ' The condition combo is emptied before any line is read, so with the file present
                ' its entries come only from processing the file's lines. When the file is
                ' missing, this clear is skipped.
                ComboCond.Items.Clear()
                Do Until thisString Is Nothing
                    ' Each line is comma-separated, with a tag in the first field. The tag picks
                    ' the helper that applies the rest of the fields; for example GRD1 goes to
                    ' GridView1 and GRD2 goes to GridView2.
                    Dim TAll As String() = Split(thisString, ",")
                    Dim T2 As String = Trim(TAll(0))
                    If T2 = "LAB" Or T2 = "BTN" Or T2 = "CHB" Or T2 = "TOT" Or T2 = "GRB" Or T2 = "TAB" Then
                        ShowLangText(Me, TabControl, ToolTip, TAll)
                    End If
                    If T2 = "RBT" Then ShowLangRadio(Me, TabControl, TAll)
                    If T2 = "CMB" Then ShowLangCombo(Me, TabControl, TAll)
                    If T2 = "FRM" Then ShowLangForm(Me, TAll)
                    If T2 = "TST" Or T2 = "TSP" Then ShowLangToolStrip(Me, TAll)
                    If T2 = "GRD" Then ShowLangGrid(Me, GridView, TAll)
                    If T2 = "GRD1" Then ShowLangGrid(Me, GridView1, TAll)
                    If T2 = "GRD2" Then ShowLangGrid(Me, GridView2, TAll)
                    If T2 = "MSG" Then
                        ' MSG lines carry a sub-key in the second field. Only ERR and MAL are used
                        ' here, so any other MSG line has no effect.
                        If TAll(1) = "ERR" Then mErrorMsg = ShowLangMSG(TAll(1), TAll)
                        If TAll(1) = "MAL" Then mAll = ShowLangMSG(TAll(1), TAll)
                    End If
                    thisString = thisFile.ReadLine
                    ' Reading stops at the first blank line as well as at end of file, because
                    ' Trim of Nothing gives an empty string. Lines after a blank one are never
                    ' applied.
                    If Trim(thisString).Length = 0 Then Exit Do
                Loop
                thisFile.Close()
            End Using
        End If
    End Sub
    Private Sub Frm_seektooldata_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward, and Up moves it back, by sending Tab or Shift+Tab.
        ' These keys therefore never reach the function-key checks below.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        Else
            If e.KeyCode = Keys.Down Then
                SendKeys.SendWait("{Tab}")
            Else
                If e.KeyCode = Keys.Up Then
                    SendKeys.SendWait("+{Tab}")
                Else
                    ' F4 clears, F7 searches and F9 closes, doing the same as the Clear and Exit
                    ' toolbar buttons and BtnSeek.
                    If e.KeyCode = Keys.F4 Then Call ClearText()
                    If e.KeyCode = Keys.F7 Then Call SeekData()
                    If e.KeyCode = Keys.F9 Then Me.Close()
                    ' Ctrl+L opens the language dialog for this form unless myVersion is "SS". The
                    ' form name is passed in myFormParameterStrA, which still holds it afterwards
                    ' unless a later pick overwrites it.
                    If e.Control And e.KeyCode = Keys.L Then
                        If myVersion <> "SS" Then
                            myFormParameterStrA = Me.Name
                            Dim f_language As New Frm_language
                            f_language.Location = New Point(129, 101)
                            f_language.ShowDialog()
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Frm_seektooldata_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled, so it is not processed again after KeyDown has
        ' already turned it into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ShowCombo()
        ' New provider objects matching myDatabasetype are created, so the shared connection and
        ' command belong to the same provider. The double-click handlers on GridView1 and
        ' GridView2 reuse this myCmd.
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
        Dim DTemp As DataSet
        Dim T_select As String = ""
        Dim dr As OleDb.OleDbDataReader
        Dim dr1 As SqlClient.SqlDataReader
        Dim dr2 As MySql.Data.MySqlClient.MySqlDataReader
        Try
            With myConn
                ' ConnectionString can only be changed on a closed connection, so an open one is
                ' closed first. The same step comes before every query in this form.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            T_select = "Select * From Locationcode Order by Locationcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = T_select
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ComboToollocation.Items.Clear()
            If mySqldr.HasRows = True Then
                ' The all-locations entry is added only when at least one location exists. It goes
                ' ahead of entries shaped code=description, such as A01=Main store, and
                ' GetLocationcode later splits on that '='.
                ComboToollocation.Items.Add(mAll)
                Do While mySqldr.Read
                    ComboToollocation.Items.Add(mySqldr.Item("Locationcode") + "=" + mySqldr.Item("Locationdes"))
                Loop
            End If
            mySqldr.Close()
            myConn.Close()
            ' Index 0 is the all-locations entry. With an empty Locationcode table the combo has
            ' no items, so this line throws and the Catch shows the message.
            ComboToollocation.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the search inputs: empty text, the first condition entry (SeekData reads its leading
    ''' digit), and the first mode, which is prefix matching.
    ''' </summary>
    Private Sub ClearText()
        TxtSeek.Text = ""
        ComboCond.SelectedIndex = 0
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    ''' <summary>
    ''' Turns a value into text for placing between single quotes in the SQL built here. Nothing and
    ''' DBNull give an empty string, and every quote is doubled. For MySQL (type 2) each backslash
    ''' is doubled as well, so O'Ring becomes O''Ring, and on MySQL a\b becomes a\\b.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Dim lText As String = CStr(value)
        If myDatabasetype = 2 Then lText = lText.Replace("\", "\\")
        Return lText.Replace("'", "''")
    End Function

    Private Sub SeekData()
        ' Only the connection is recreated here; each query below gets its own command through a
        ' new adapter.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim DTemp As DataSet
        Dim T_select As String = ""
        ' With the all-locations entry chosen, GetLocationcode returns Nothing and SqlText makes
        ' it an empty string. The location test then becomes Like '%', which matches every
        ' non-null location.
        Dim lLocationcode As String = SqlText(GetLocationcode())
        ' Placeholder for a field the user is not searching. A pattern built from it matches only
        ' values that start with, end with or contain this text, depending on the mode, so the
        ' other side of the OR decides the match.
        Dim lTooldes As String = "99Blank99"
        Dim lToolname As String = "99Blank99"
        ' The condition comes from the first character of the combo text: 1 searches descriptions
        ' only, 2 searches names only, and anything else searches both fields with the same text.
        If Mid(ComboCond.Text, 1, 1) = "1" Then
            lTooldes = SqlText(TxtSeek.Text)
        Else
            If Mid(ComboCond.Text, 1, 1) = "2" Then
                lToolname = SqlText(TxtSeek.Text)
            Else
                lToolname = SqlText(TxtSeek.Text)
                lTooldes = SqlText(TxtSeek.Text)
            End If
        End If
        ' Modes 1 to 3 use the same filters anchored differently: prefix (text%), suffix (%text)
        ' and contains (%text%), and the location pattern is anchored the same way. For example,
        ' with text DR in mode 1, Tooldes Like 'DR%' matches DRILL 10MM but not HAND DRILL.
        If RadioButton1.Checked Then
            'ค้นหาจากรายละเอียดข้างหน้า
            T_select = "Select * From ToolcodeMain "
            T_select &= " Where (Tooldes Like '" & lTooldes & "%' OR Toolname Like '" & lToolname & "%') "
            T_select &= " And Locationmain Like '" & lLocationcode & "%' "
            T_select &= " Order By Toolcode"
        End If
        If RadioButton2.Checked Then
            'ค้นหาจากรายละเอียดข้างหลัง
            T_select = "Select * From ToolcodeMain "
            T_select &= " Where (Tooldes Like '%" & lTooldes & "' OR Toolname Like '%" & lToolname & "') "
            T_select &= " And Locationmain Like '%" & lLocationcode & "' "
            T_select &= " Order By Toolcode"
        End If
        If RadioButton3.Checked Then
            'ค้นจากคำบางคำในกลุ่ม
            T_select = "Select * From ToolcodeMain "
            T_select &= " Where (Tooldes Like '%" & lTooldes & "%' OR Toolname Like '%" & lToolname & "%') "
            T_select &= " And Locationmain Like '%" & lLocationcode & "%' "
            T_select &= " Order By Toolcode"
        End If
        ' Serial-number mode looks for serials containing the text in View_toolsn and groups by
        ' the tool columns. A tool with several matching serials therefore appears once in the
        ' main grid.
        If RadioButton4.Checked Then
            'ค้นจาก Series Number 
            T_select = "Select  Toolcode,Tooldes,Toolname,Toolquan,Toolcount,Locationmain,Toolsntype From View_toolsn "
            T_select &= " Where "
            T_select &= " Locationmain Like '" & lLocationcode & "%' "
            T_select &= " And SN Like '%" & SqlText(TxtSeek.Text) & "%' "
            T_select &= " Group by Toolcode,Tooldes,Toolname,Toolquan,Toolcount,Locationmain,Toolsntype "
            T_select &= " Order By Toolcode"
        End If
        ' Code mode ignores the location and condition choices and matches any Toolcode containing
        ' the text.
        If RadioButton5.Checked Then
            'ค้นจากรหัส 
            T_select = "Select * From ToolcodeMain "
            T_select &= " Where (Toolcode Like '%" & SqlText(TxtSeek.Text) & "%' ) "
            T_select &= " Order By Toolcode"
        End If
        ' The three queries share one Try block. A failure in any of them shows the message and
        ' leaves the later grids with their earlier data.
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(T_select, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(T_select, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(T_select, myConn)
            End Select
            DTemp = New DataSet
            ' A new DataSet is built on every search, so the grid is rebound rather than added to.
            myAdapter.Fill(DTemp, "Toolcodemain")
            ' GridControl now holds the tool rows. The next two queries rebuild T_select with the
            ' same mode and filters, first for the per-location grid and then for the serial grid.
            GridControl.DataSource = DTemp.Tables("Toolcodemain")

            'แยก
            If RadioButton1.Checked Then
                'ค้นหาจากรายละเอียดข้างหน้า
                T_select = "Select * From View_toollocation "
                T_select &= " Where (Tooldes Like '" & lTooldes & "%' OR Toolname Like '" & lToolname & "%') "
                T_select &= " And Locationcode Like '" & lLocationcode & "%' "
                T_select &= " Order By Toolcode"
            End If
            If RadioButton2.Checked Then
                'ค้นหาจากรายละเอียดข้างหลัง
                T_select = "Select * From View_toollocation "
                T_select &= " Where (Tooldes Like '%" & lTooldes & "' OR Toolname Like '%" & lToolname & "') "
                T_select &= " And Locationcode Like '%" & lLocationcode & "' "
                T_select &= " Order By Toolcode"
            End If
            If RadioButton3.Checked Then
                'ค้นจากคำบางคำในกลุ่ม
                T_select = "Select * From View_toollocation "
                T_select &= " Where (Tooldes Like '%" & lTooldes & "%' OR Toolname Like '%" & lToolname & "%') "
                T_select &= " And Locationcode Like '%" & lLocationcode & "%' "
                T_select &= " Order By Toolcode"
            End If
            If RadioButton4.Checked Then
                'ค้นจาก Series Number 
                T_select = "Select  Toolcode,Locationcode,Locationdes From View_toolsn "
                T_select &= " Where  "
                T_select &= " Locationmain Like '" & lLocationcode & "%' "
                T_select &= " And SN Like '%" & SqlText(TxtSeek.Text) & "%' "
                T_select &= " Group by Toolcode,Locationcode,Locationdes "
                T_select &= " Order By Toolcode"
            End If

            If RadioButton5.Checked Then
                'ค้นจากรหัส 
                T_select = "Select * From View_toollocation Where Toolcode Like '%" & SqlText(TxtSeek.Text) & "%' "
                T_select &= " Order By Toolcode"
            End If
            ' Fill leaves the connection open when it was already open, so it is closed here
            ' before the connection string is set again.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(T_select, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(T_select, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(T_select, myConn)
            End Select
            DTemp = New DataSet
            myAdapter.Fill(DTemp, "View_toollocation")
            GridControl1.DataSource = DTemp.Tables("View_toollocation")

            'แสดงเครื่องมือจาก Series Number 
            If RadioButton1.Checked Then
                'ค้นหาจากรายละเอียดข้างหน้า
                T_select = "Select * From View_toolsn "
                T_select &= " Where (Tooldes Like '" & lTooldes & "%' OR Toolname Like '" & lToolname & "%') "
                T_select &= " And Locationcode Like '" & lLocationcode & "%' "
                ' Modes other than serial mode keep only serial rows whose SNstatus is 'Y'; serial
                ' mode lists every matching serial whatever its status.
                T_select &= " And SNstatus='Y' "
                T_select &= " Order By Toolcode,SN"
            End If
            If RadioButton2.Checked Then
                'ค้นหาจากรายละเอียดข้างหลัง
                T_select = "Select * From View_toolsn "
                T_select &= " Where (Tooldes Like '%" & lTooldes & "' OR Toolname Like '%" & lToolname & "') "
                T_select &= " And Locationcode Like '%" & lLocationcode & "' "
                T_select &= " And SNstatus='Y' "
                T_select &= " Order By Toolcode,SN"
            End If
            If RadioButton3.Checked Then
                'ค้นจากคำบางคำในกลุ่ม
                T_select = "Select * From View_toolsn "
                T_select &= " Where (Tooldes Like '%" & lTooldes & "%' OR Toolname Like '%" & lToolname & "%') "
                T_select &= " And Locationcode Like '%" & lLocationcode & "%' "
                T_select &= " And SNstatus='Y' "
                T_select &= " Order By Toolcode,SN"
            End If
            If RadioButton4.Checked Then
                'ค้นจาก Series Number 
                T_select = "Select  *  From View_toolsn "
                T_select &= " Where "
                ' This query tests Locationcode, whereas the two serial-mode queries above test
                ' Locationmain.
                T_select &= " Locationcode Like '" & lLocationcode & "%' "
                T_select &= " And SN Like '%" & SqlText(TxtSeek.Text) & "%' "
                T_select &= " Order By Toolcode,SN"
            End If

            If RadioButton5.Checked Then
                'ค้นจากรหัส 
                T_select = "Select * From View_toolsn "
                T_select &= " Where Toolcode Like '%" & SqlText(TxtSeek.Text) & "%' "
                T_select &= " And SNstatus='Y' "
                T_select &= " Order By Toolcode,SN"
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(T_select, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(T_select, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(T_select, myConn)
            End Select
            DTemp = New DataSet
            myAdapter.Fill(DTemp, "View_toolsn")
            ' GridControl2 shows the serial rows; all three grids now reflect the same search.
            GridControl2.DataSource = DTemp.Tables("View_toolsn")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the text before the '=' of the selected location entry, so 'A01=Main store' gives
    ''' 'A01'. The loop walks from the second-to-last character back to the first without stopping,
    ''' so when there are several '=' the leftmost one wins. With no '=', or with empty text,
    ''' nothing is assigned and the function returns Nothing.
    ''' </summary>
    Function GetLocationcode() As String
        For ii As Integer = ComboToollocation.Text.Length - 1 To 1 Step -1
            If Mid(ComboToollocation.Text, ii, 1) = "=" Then
                GetLocationcode = Mid(ComboToollocation.Text, 1, ii - 1)
            End If
        Next
    End Function

    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Both connection and command are recreated here, because this handler runs its own reader
        ' query.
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
        Dim DTemp As DataSet
        ' Toolsntype decides how location and serial are found. The focused tool code always
        ' becomes myFormParameterStrA.
        Dim lTool_type As String = CStr(GridView.GetFocusedRowCellValue("Toolsntype"))
        myFormParameterStrA = CStr(GridView.GetFocusedRowCellValue("Toolcode"))
        Dim T_select As String
        Dim dr As OleDb.OleDbDataReader
        Dim dr1 As SqlClient.SqlDataReader
        Dim dr2 As MySql.Data.MySqlClient.MySqlDataReader
        Try

            ' When Toolsntype is not 'Y', the result is the tool's main location with no serial
            ' number.
            If lTool_type <> "Y" Then
                myFormParameterStrB = CStr(GridView.GetFocusedRowCellValue("Locationmain"))
                myFormParameterStrC = ""
            Else
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' When Toolsntype is 'Y', the tool's first active serial in SN order supplies both
                ' the location and the serial number.
                T_select = "Select * From View_toolsn Where Toolcode='" & SqlText(GridView.GetFocusedRowCellValue("Toolcode")) & "' "
                T_select &= " And  SNstatus='Y' "
                T_select &= " And  Toolsntype='Y' "
                T_select &= " Order by SN"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = T_select
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                ' Read moves to the first row, and HasRows then tells whether one existed. When
                ' there was none, both results are cleared rather than left over from an earlier
                ' pick.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myFormParameterStrB = mySqldr.Item("Locationcode")
                    myFormParameterStrC = mySqldr.Item("SN")
                Else
                    myFormParameterStrB = ""
                    myFormParameterStrC = ""
                End If
                mySqldr.Close()
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
        ' The form closes even after an error, keeping whatever results were set before the
        ' failure.
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is attached to the event with
    ''' AddHandler.
    ''' </summary>
    Private Sub ComboCond_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call SeekData()
    End Sub

    ''' <summary>
    ''' Same as above: when attached, it re-runs the search for the newly chosen location.
    ''' </summary>
    Private Sub ComboToollocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call SeekData()
    End Sub
    ''' <summary>
    ''' A single click on a tool narrows the two lower grids to that tool, showing all its location
    ''' rows and its active serials in SN order, regardless of the search filters.
    ''' </summary>
    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim DTemp As DataSet
        Dim lToolcode = CStr(GridView.GetFocusedRowCellValue("Toolcode"))
        Dim T_select As String
        Try
            ''''' แสดงเครื่องมือแยกตามคลัง 
            T_select = "Select * From View_Toollocation  Where Toolcode='" & SqlText(lToolcode) & "' "
            T_select &= "Order By Locationcode"
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(T_select, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(T_select, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(T_select, myConn)
            End Select
            DTemp = New DataSet
            myAdapter.Fill(DTemp, "View_toollocation")
            ' The location grid is refreshed first, then the serial grid is rebuilt over the same
            ' reopened connection.
            GridControl1.DataSource = DTemp.Tables("View_toollocation")

            ''''' แสดงตาม Series Number
            T_select = "Select * From View_toolsn  Where Toolcode='" & SqlText(lToolcode) & "' "
            T_select &= " And SNstatus='Y' "
            T_select &= " Order by SN"
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(T_select, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(T_select, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(T_select, myConn)
            End Select
            DTemp = New DataSet
            myAdapter.Fill(DTemp, "View_toolsn")
            GridControl2.DataSource = DTemp.Tables("View_toolsn")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clicking a location row shows, in GridControl2, only the active serials of that tool at that
    ''' location.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.Click
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim DTemp As DataSet
        Dim lToolcode = CStr(GridView1.GetFocusedRowCellValue("Toolcode"))
        Dim lLocationcode As String = CStr(GridView1.GetFocusedRowCellValue("Locationcode"))
        Dim T_select As String
        Try
            ''''' แสดงตาม Series Number
            T_select = "Select * From View_toolsn  Where Toolcode='" & SqlText(lToolcode) & "' "
            T_select &= "And Locationcode='" & SqlText(lLocationcode) & "' "
            T_select &= "And SNstatus='Y' "
            T_select &= "Order by SN"
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(T_select, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(T_select, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(T_select, myConn)
            End Select
            DTemp = New DataSet
            myAdapter.Fill(DTemp, "View_toolsn")
            GridControl2.DataSource = DTemp.Tables("View_toolsn")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works like GridView_DoubleClick, but the location comes from the focused location row, and
    ''' for Toolsntype 'Y' the first active serial is looked up at that location only.
    ''' </summary>
    Private Sub GridView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' Only the connection is recreated here. The reader query below uses the shared myCmd,
        ' created earlier (for example by ShowCombo) for the same provider.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim DTemp As DataSet
        Dim lTool_type As String = CStr(GridView1.GetFocusedRowCellValue("Toolsntype"))
        myFormParameterStrA = CStr(GridView1.GetFocusedRowCellValue("Toolcode"))
        Dim T_select As String
        Try

            If lTool_type <> "Y" Then
                myFormParameterStrB = CStr(GridView1.GetFocusedRowCellValue("Locationcode"))
                myFormParameterStrC = ""
            Else
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                T_select = "Select * From View_toolsn Where Toolcode='" & SqlText(GridView1.GetFocusedRowCellValue("Toolcode")) & "' "
                T_select &= " And  Locationcode='" & SqlText(GridView1.GetFocusedRowCellValue("Locationcode")) & "' "
                T_select &= " And  SNstatus='Y' "
                T_select &= " And  Toolsntype='Y' "
                T_select &= " Order by SN"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = T_select
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myFormParameterStrB = mySqldr.Item("Locationcode")
                    myFormParameterStrC = mySqldr.Item("SN")
                Else
                    myFormParameterStrB = ""
                    myFormParameterStrC = ""
                End If
                mySqldr.Close()
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks a serial row. For Toolsntype 'Y' the row is queried again by tool, location and SN, so
    ''' results are set only if that serial is still active; otherwise the location and serial come
    ''' back empty.
    ''' </summary>
    Private Sub GridView2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView2.DoubleClick
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim DTemp As DataSet
        Dim lTool_type As String = CStr(GridView2.GetFocusedRowCellValue("Toolsntype"))
        myFormParameterStrA = CStr(GridView2.GetFocusedRowCellValue("Toolcode"))
        Dim T_select As String
        Try

            ' Rows whose Toolsntype is not 'Y' return their location with no serial number.
            If lTool_type <> "Y" Then
                myFormParameterStrB = CStr(GridView2.GetFocusedRowCellValue("Locationcode"))
                myFormParameterStrC = ""
            Else
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                T_select = "Select * From View_toolsn Where Toolcode='" & SqlText(GridView2.GetFocusedRowCellValue("Toolcode")) & "' "
                T_select &= " And  Locationcode='" & SqlText(GridView2.GetFocusedRowCellValue("Locationcode")) & "' "
                T_select &= " And  SN='" & SqlText(GridView2.GetFocusedRowCellValue("SN")) & "' "
                T_select &= " And  SNstatus='Y' "
                T_select &= " And  Toolsntype='Y' "
                T_select &= " Order by SN"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = T_select
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myFormParameterStrB = mySqldr.Item("Locationcode")
                    myFormParameterStrC = mySqldr.Item("SN")
                Else
                    myFormParameterStrB = ""
                    myFormParameterStrC = ""
                End If
                mySqldr.Close()
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
        ' The form always closes after a double-click, leaving the three shared values as the
        ' pick.
        Me.Close()
    End Sub
End Class
