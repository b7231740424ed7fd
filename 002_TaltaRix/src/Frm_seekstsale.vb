' Lets a user search stock items and pick one, handing the chosen item, location and serial
' details back through the shared values myFormParameterStrA to myFormParameterStrF before the
' form closes. SeekData builds three text queries from the search box, the condition combo, the
' five radio buttons and the group and location combos. It fills the item, location and serial
' grids from them. Clicking an item or location row narrows the lower grids, and double-clicking
' any grid writes the selection out and closes the form. Every database call creates a new myConn
' of the provider picked by myDatabasetype, works through the shared myCmd, myAdapter and mySqldr,
' and reopens the connection with myStrConn before each query.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraEditors


Public Class Frm_seekstsale
    ''' <summary>
    ''' Prefix put before every exception message this form shows. SetLanguage replaces it when the
    ''' language file has a MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    ''' <summary>
    ''' Order matters here. The language pass runs before ClearText so captions and combo entries
    ''' are in place. The six shared parameters are then blanked, so a caller reading them after the
    ''' form closes without a selection gets empty strings.
    ''' </summary>
    Private Sub Frm_seekstsale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '**TABLINE**
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)

        Call SetLanguage()

        Call ClearText()

        myFormParameterStrA = ""
        myFormParameterStrB = ""
        myFormParameterStrC = ""
        myFormParameterStrD = ""
        myFormParameterStrE = ""
        myFormParameterStrF = ""

        ' With auto-seek on, the grids are filled at once from the default filters: blank search
        ' text and the first entry of each combo.
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns beside the executable, one comma-separated entry per
    ''' line, and passes each line to the ShowLang helper chosen by its first field. Without the
    ''' file, the form keeps its designer text and ComboCond keeps its items.
    ''' </summary>
    Public Sub SetLanguage()
        Dim StrFileName As String
        StrFileName = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        If System.IO.File.Exists(StrFileName) = False Then
            Exit Sub
        End If
        ' ComboCond is emptied only when the file exists. ClearText selects index 0 afterwards,
        ' which needs the combo to hold at least one item by then.
        ComboCond.Items.Clear()

        Using MyReader As System.IO.StreamReader = System.IO.File.OpenText(StrFileName)
            Dim MyString As String
            Dim MyWord() As String
            MyString = MyReader.ReadLine
            Do Until MyString Is Nothing
                MyWord = Split(MyString, ",")
                ' Trim allows padding around the tag. Tags not listed, and MSG lines other than
                ' ERR, are ignored. GRD, GRDL and GRDS target the item, location and serial grid
                ' views respectively.
                Select Case Trim(MyWord(0))
                    Case "LAB", "BTN", "CHB", "TOT", "GRB", "TAB"
                        ShowLangText(Me, TabControl, ToolTip, MyWord)
                    Case "RBT"
                        ShowLangRadio(Me, TabControl, MyWord)
                    Case "CMB"
                        ShowLangCombo(Me, TabControl, MyWord)
                    Case "FRM"
                        ShowLangForm(Me, MyWord)
                    Case "TST", "TSP"
                        ShowLangToolStrip(Me, MyWord)
                    Case "GRD"
                        ShowLangGrid(Me, GridView, MyWord)
                    Case "GRDL"
                        ShowLangGrid(Me, GridViewLocation, MyWord)
                    Case "GRDS"
                        ShowLangGrid(Me, GridViewSN, MyWord)
                    Case "MSG"
                        Select Case MyWord(1)
                            Case "ERR"
                                mErrorMsg = ShowLangMSG(MyWord(1), MyWord)
                        End Select
                End Select
                'กำหนดให้ MyString รับค่าบรรทัดต่อไป
                MyString = MyReader.ReadLine
                '* ตรวจสอบการสิ้นของไฟล์
                If Trim(MyString).Length = 0 Then
                    ' Reading stops at the first blank or whitespace-only line, so entries after
                    ' it are never applied. At end of file ReadLine returns Nothing, which Trim
                    ' turns into an empty string, so the loop also ends here.
                    Exit Do
                End If
            Loop
            MyReader.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward with a simulated Tab, and Up moves back with Shift+Tab
    ''' (the + prefix). These three return at once, so no other shortcut is checked for them.
    ''' </summary>
    Private Sub Frm_seekstsale_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

        ' F4 resets the filters. F9 closes the form, leaving the shared parameters as Load blanked
        ' them.
        If e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If

        ' Ctrl+L opens the language editor for this form, passing the form name through
        ' myFormParameterStrA. It is skipped when myVersion is SS.
        If e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim MyLanguage As New Frm_language
                MyLanguage.Location = New Point(129, 101)
                MyLanguage.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marking the Enter character handled keeps it from reaching the focused control, since
    ''' KeyDown has already turned Enter into a Tab.
    ''' </summary>
    Private Sub Frm_seekstsale_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Changing ComboCond's index can fire its SelectedIndexChanged handler, and so SeekData when
    ''' auto-seek is on. ShowCombo then reloads both filter combos from the database before
    ''' RadioButton1, the description and name search, is checked and focused.
    ''' </summary>
    Private Sub ClearText()
        TxtSeek.Text = ""
        ComboCond.SelectedIndex = 0
        Call ShowCombo()
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    'ทำให้ค่าข้อความใช้ในคำสั่ง SQL ได้อย่างปลอดภัย
    Private Function SqlText(ByVal value As Object) As String
        ' Null and DBNull give an empty string. Single quotes are doubled for every provider. For
        ' MySQL (type 2) backslashes are doubled as well, because that server treats them as
        ' escapes in string literals: O'Neil\A becomes O''Neil\\A. Percent and underscore are
        ' passed through, so they still act as LIKE wildcards.
        Dim s As String = ""
        If value IsNot Nothing AndAlso Not IsDBNull(value) Then
            s = CStr(value)
        End If
        s = s.Replace("'", "''")
        If myDatabasetype = 2 Then
            s = s.Replace("\", "\\")
        End If
        Return s
    End Function

    ''' <summary>
    ''' Fills ComboStgroupcode and ComboStlocation with code=description items, each list headed by
    ''' an entry without '=' that GetStgroupcode and GetLocationcode turn into an empty filter. A
    ''' new connection of the myDatabasetype provider is made, but the shared myCmd is reused as it
    ''' is, so it must already exist and belong to the same provider.
    ''' </summary>
    Private Sub ShowCombo()
        Select Case myDatabasetype  'เลือกการเรียกใช้ database
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim myStr As String = ""
        Try
            With myConn
                ' An open connection is closed first because ADO.NET refuses to change
                ' ConnectionString while the connection is open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            'ShowComboStgroupcode
            myStr = "Select * From Stgroupcode Order by Stgroupcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            ComboStgroupcode.Items.Clear()
            ' When the table has no rows, the combo stays empty and no index is selected.
            If mySqldr.HasRows = True Then
                ComboStgroupcode.Items.Add("ทั้งหมด")
                While mySqldr.Read
                    ComboStgroupcode.Items.Add(mySqldr.Item("Stgroupcode") & "=" & mySqldr.Item("Stgroupdes"))   'แสดงชื่อประเภทใน ComboStgroupcode ของประเภท 
                End While
                ' The reader and connection are released before SelectedIndex is set. That
                ' assignment can raise SelectedIndexChanged and, with auto-seek on, run SeekData,
                ' which replaces myConn and opens its own connection.
                mySqldr.Close()
                myConn.Close()
                ComboStgroupcode.SelectedIndex = 0
            End If
            ' Closing again is harmless after the branch above, and it is what releases the reader
            ' when the table had no rows.
            mySqldr.Close()
            ' myConn may now be the object SeekData created. It is closed if needed and reopened
            ' for the location query.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            'ShowComboLocationcode
            myStr = "Select * From Locationcode Order by Locationcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            ComboStlocation.Items.Clear()
            If mySqldr.HasRows = True Then
                ComboStlocation.Items.Add("ทั้งหมด")
                While mySqldr.Read
                    ComboStlocation.Items.Add(mySqldr.Item("Locationcode") & "=" & mySqldr.Item("Locationdes"))   'แสดงชื่อประเภทใน ComboStlocation ของประเภท 
                End While
                ' Same ordering as for the group combo: the location index is set only after the
                ' reader and connection are released.
                mySqldr.Close()
                myConn.Close()
                ComboStlocation.SelectedIndex = 0
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure shows the localized prefix plus the provider's message, leaving the
            ' combo being filled as far as it got.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    ''' <summary>
    ''' Runs three queries in turn, for the item grid, the location grid and the serial grid, all
    ''' built from the same filters. The radio buttons pick the search field: 1 description or name,
    ''' 2 Brandcode, 3 Stmodel, 4 serial number, 5 Stcode or barcode.
    ''' </summary>
    Private Sub SeekData()
        Dim MyDataSet As DataSet
        Dim mStgroupcode, mLocationcode, a, b, myStr As String

        Try
            Select Case myDatabasetype  'เลือกการเรียกใช้ database
                Case 0
                    myConn = New OleDbConnection
                Case 1
                    myConn = New SqlClient.SqlConnection
                Case 2
                    myConn = New MySql.Data.MySqlClient.MySqlConnection
            End Select
            ' An empty code, from the leading combo entry, reduces each group or location LIKE
            ' pattern to '%' or '%%', which matches every non-null value.
            mStgroupcode = SqlText(GetStgroupcode())
            mLocationcode = SqlText(GetLocationcode())
            ' 99Blank99 is the placeholder for the field the condition leaves out. A pattern such
            ' as '%99Blank99%' matches only text that literally contains it, so that side of the
            ' OR is in effect switched off.
            a = "99Blank99"
            b = "99Blank99"
            ' myConn is brand new here, so the close branch only matters in the reopen steps
            ' further down.
            With myConn 'เช็ค สถานะของ database
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The first character of ComboCond's text chooses the fields: '1' searches Stdes only
            ' (a), '2' Stname only (b), anything else both. Only RadioButton1 uses b. Radios 2 and
            ' 3 use a alone, so with condition '2' they search for the placeholder.
            If Mid(ComboCond.Text, 1, 1) = "1" Then
                a = SqlText(TxtSeek.Text)
            Else
                If Mid(ComboCond.Text, 1, 1) = "2" Then
                    b = SqlText(TxtSeek.Text)
                Else
                    b = SqlText(TxtSeek.Text)
                    a = SqlText(TxtSeek.Text)
                End If
            End If
            ' Radio 1 matches the group and location codes as prefixes: group A01 gives Like
            ' 'A01%', which also accepts A010.
            If RadioButton1.Checked = True Then
                myStr = "Select * From StcodeMain "
                myStr = myStr & " Where (Stdes Like '%" & a & "%' OR Stname Like '%" & b & "%') "
                myStr = myStr & " And Stgroupcode Like '" & mStgroupcode & "%' "
                myStr = myStr & " And Locationmain Like '" & mLocationcode & "%' "
                myStr = myStr & " Order By Stcode"
            End If
            ' Radio 2 matches the codes as suffixes instead: group A01 gives Like '%A01', which
            ' accepts XA01 but not A010.
            If RadioButton2.Checked = True Then
                myStr = "Select * From StcodeMain "
                myStr = myStr & " Where Brandcode Like '%" & a & "%' "
                myStr = myStr & " And Stgroupcode Like '%" & mStgroupcode & "' "
                myStr = myStr & " And Locationmain Like '%" & mLocationcode & "' "
                myStr = myStr & " Order By Stcode"
            End If
            ' Radio 3 uses contains matches for all three fields.
            If RadioButton3.Checked = True Then
                myStr = "Select * From StcodeMain "
                myStr = myStr & " Where Stmodel Like '%" & a & "%' "
                myStr = myStr & " And Stgroupcode Like '%" & mStgroupcode & "%' "
                myStr = myStr & " And Locationmain Like '%" & mLocationcode & "%' "
                myStr = myStr & " Order By Stcode"
            End If
            ' Radio 4 searches serials in View_stsn and groups by the item columns, so an item
            ' with many matching serials appears once. Locationmain and SNtype are kept so
            ' double-click still works on these rows.
            If RadioButton4.Checked = True Then
                myStr = "Select  Stcode,Stdes,Stname,Stquan,Stcount,Locationmain,SNtype From View_stsn "
                myStr = myStr & " Where "
                myStr = myStr & " Stgroupcode Like '%" & mStgroupcode & "%' "
                myStr = myStr & " And Locationmain Like '%" & mLocationcode & "%' "
                ' The item grid matches the text anywhere in SN, while the location and serial
                ' grids below match it as a prefix. Text from the middle of a serial can therefore
                ' list an item with empty lower grids.
                myStr = myStr & " And SN Like '%" & SqlText(TxtSeek.Text) & "%' "
                myStr = myStr & " Group by Stcode,Stdes,Stname,Stquan,Stcount,Locationmain,SNtype "
                myStr = myStr & " Order By Stcode"
            End If
            ' Radio 5 searches Stcode and Stbarcode only and ignores the group and location
            ' combos.
            If RadioButton5.Checked = True Then
                myStr = "Select * From StcodeMain "
                myStr = myStr & " Where (Stcode Like '%" & SqlText(TxtSeek.Text) & "%' " & "Or Stbarcode Like '%" & SqlText(TxtSeek.Text) & "%')"
                myStr = myStr & " Order By Stcode"
            End If

            ' The adapter and command classes must match the connection's provider; the same
            ' selection repeats before each Fill below.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(myStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(myStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStr, myConn)
            End Select

            MyDataSet = New DataSet
            ' The table name given to Fill is the key used to read the table back, so both strings
            ' must stay identical. Each grid gets its own new DataSet.
            myAdapter.Fill(MyDataSet, "Stcodemain")
            GridControl.DataSource = MyDataSet.Tables("Stcodemain")

            ' The location grid query applies the same radio logic to View_stlocation, filtering
            ' on Locationcode rather than Locationmain. Radio 1 here uses prefix matches on Stdes
            ' and Stname, so 'pen' finds 'Pencil' but not 'Red pen', unlike the item grid.
            If RadioButton1.Checked = True Then
                myStr = "Select * From View_stlocation "
                myStr = myStr & " Where (Stdes Like '" & a & "%' OR Stname Like '" & b & "%') "
                myStr = myStr & " And Stgroupcode Like '" & mStgroupcode & "%' "
                myStr = myStr & " And Locationcode Like '" & mLocationcode & "%' "
                myStr = myStr & " Order By Stcode"
            End If
            If RadioButton2.Checked = True Then
                myStr = "Select * From View_stlocation "
                myStr = myStr & " Where Brandcode Like '%" & a & "%' "
                myStr = myStr & " And Stgroupcode Like '%" & mStgroupcode & "' "
                myStr = myStr & " And Locationcode Like '%" & mLocationcode & "' "
                myStr = myStr & " Order By Stcode"
            End If
            If RadioButton3.Checked = True Then
                myStr = "Select * From View_stlocation "
                myStr = myStr & " Where Stmodel Like '%" & a & "%' "
                myStr = myStr & " And Stgroupcode Like '%" & mStgroupcode & "%' "
                myStr = myStr & " And Locationcode Like '%" & mLocationcode & "%' "
                myStr = myStr & " Order By Stcode"
            End If
            ' For serial search, the location grid lists each distinct Stcode and location holding
            ' a serial that starts with the text, filtered by Locationmain.
            If RadioButton4.Checked = True Then
                myStr = "Select  Stcode,Locationcode,Locationdes  From View_stsn "
                myStr = myStr & " Where  "
                myStr = myStr & " Stgroupcode Like '" & mStgroupcode & "%' "
                myStr = myStr & " And Locationmain Like '" & mLocationcode & "%' "
                myStr = myStr & " And SN Like'" & SqlText(TxtSeek.Text) & "%' "
                myStr = myStr & " Group by Stcode,Locationcode,Locationdes "
                myStr = myStr & " Order By Stcode"
            End If
            If RadioButton5.Checked = True Then
                myStr = "Select * From View_stlocation "
                myStr = myStr & " Where (Stcode Like '%" & SqlText(TxtSeek.Text) & "%' " & "Or Stbarcode Like '%" & SqlText(TxtSeek.Text) & "%')"
                myStr = myStr & " Order By Stcode"
            End If


            ' Before each query the connection is closed and reopened with the same connection
            ' string.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(myStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(myStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStr, myConn)
            End Select

            MyDataSet = New DataSet
            myAdapter.Fill(MyDataSet, "View_stlocation")

            GridControlLocation.DataSource = MyDataSet.Tables("View_stlocation")

            ' The serial grid is limited to SNstatus 'Y' rows for every radio except 4, which
            ' lists matching serials whatever their status.
            If RadioButton1.Checked = True Then
                myStr = "Select  *  From View_stsn  WHERE "
                myStr = myStr & " (Stdes Like '" & a & "%' OR Stname Like '" & b & "%') "
                myStr = myStr & " And Stgroupcode Like '" & mStgroupcode & "%' "
                myStr = myStr & " And Locationcode Like '" & mLocationcode & "%' "
                myStr = myStr & " And SNstatus='Y' "
                myStr = myStr & " Order By Stcode,SN"
            End If
            If RadioButton2.Checked = True Then
                myStr = "Select  *  From View_stsn "
                myStr = myStr & " Where Brandcode Like '%" & a & "%' "
                myStr = myStr & " And Stgroupcode Like '%" & mStgroupcode & "' "
                myStr = myStr & " And Locationcode Like '%" & mLocationcode & "' "
                myStr = myStr & " And SNstatus='Y' "
                myStr = myStr & " Order By Stcode,SN"
            End If
            If RadioButton3.Checked = True Then
                myStr = "Select  *  From View_stsn "
                myStr = myStr & " Where Stmodel Like '%" & a & "%' "
                myStr = myStr & " And Stgroupcode Like '%" & mStgroupcode & "%' "
                myStr = myStr & " And Locationcode Like '%" & mLocationcode & "%' "
                myStr = myStr & " And SNstatus='Y' "
                myStr = myStr & " Order By Stcode,SN"
            End If
            If RadioButton4.Checked = True Then
                myStr = "Select  *  From View_stsn "
                myStr = myStr & " Where Stgroupcode Like '" & mStgroupcode & "%' "
                myStr = myStr & " And Locationcode Like '" & mLocationcode & "%' "
                myStr = myStr & " And SN Like '" & SqlText(TxtSeek.Text) & "%' "
                myStr = myStr & " Order By Stcode,SN"
            End If
            If RadioButton5.Checked = True Then
                myStr = "Select  *  From View_stsn "
                myStr = myStr & " Where (Stcode Like '%" & SqlText(TxtSeek.Text) & "%' " & "Or Stbarcode Like '%" & SqlText(TxtSeek.Text) & "%')"
                myStr = myStr & " And SNstatus='Y' "
                myStr = myStr & " Order By Stcode,SN"
            End If

            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(myStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(myStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStr, myConn)
            End Select

            MyDataSet = New DataSet
            myAdapter.Fill(MyDataSet, "View_stsn")

            GridControlSN.DataSource = MyDataSet.Tables("View_stsn")

            ' Fill leaves an already open connection open, so it is closed here once all three
            ' grids are bound.
            myConn.Close()
        Catch ex As Exception
            ' An error in any query stops the remaining ones, so grids after the failing one keep
            ' their earlier contents.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Returns the group code part of ComboStgroupcode's text. SeekData escapes it with SqlText
    ''' before use.
    ''' </summary>
    Public Function GetStgroupcode() As String
        '*สำหรับตัดข้อมูลออก
        Dim mStgroupcode As String
        mStgroupcode = ""
        Dim I As Integer
        ' The scan runs from the end toward the start and overwrites mStgroupcode at every "=", so the
        ' leftmost "=" wins: "A01=Tools" gives "A01". The last character is never tested. Text
        ' with no "=", such as the first item or an empty combo, gives "". That turns the LIKE
        ' filters into '%', which matches every group.
        For I = ComboStgroupcode.Text.Length - 1 To 1 Step -1
            If Mid(ComboStgroupcode.Text, I, 1) = "=" Then
                mStgroupcode = Mid(ComboStgroupcode.Text, 1, I - 1)
            End If
        Next
        GetStgroupcode = mStgroupcode
    End Function

    ''' <summary>
    ''' Applies the same backward scan to ComboStlocation: 'W1=Main store' gives 'W1', and an item
    ''' starting with '=' gives an empty code.
    ''' </summary>
    Public Function GetLocationcode() As String
        '*สำหรับตัดข้อมูลออก
        Dim mLocationcode As String
        mLocationcode = ""
        Dim I As Integer
        For I = ComboStlocation.Text.Length - 1 To 1 Step -1
            If Mid(ComboStlocation.Text, I, 1) = "=" Then
                mLocationcode = Mid(ComboStlocation.Text, 1, I - 1)
            End If
        Next
        GetLocationcode = mLocationcode
    End Function

    ''' <summary>
    ''' Returns the focused item row through the shared parameters and then closes the form. A gets
    ''' the Stcode; the remaining values depend on whether the item is serialised (SNtype 'Y').
    ''' </summary>
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Dim mSNtype, myStr As String
        If GridView.RowCount = 0 Then
            Exit Sub
        End If
        Select Case myDatabasetype  'เลือกการเรียกใช้ database
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        ' A missing SNtype comes back as Nothing, which VB compares as an empty string, so such
        ' rows take the non-serial branch.
        mSNtype = GridView.GetFocusedRowCellValue("SNtype")
        myFormParameterStrA = GridView.GetFocusedRowCellValue("Stcode")
        ' For a non-serial item, the location is the row's Locationmain and there is no serial.
        ' Layer, box and channel come from the first View_stlocation row for that item and
        ' location, or are blank when there is none.
        If mSNtype <> "Y" Then
            myFormParameterStrB = GridView.GetFocusedRowCellValue("Locationmain")
            myFormParameterStrC = ""
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' myFormParameterStrB is escaped only inside the query text, so the value handed back
            ' stays unescaped.
            myStr = "Select  *  From View_stlocation  WHERE  Stcode='" & SqlText(GridView.GetFocusedRowCellValue("Stcode")) & "' "
            myStr = myStr & " And Locationmain='" & SqlText(myFormParameterStrB) & "' "
            myStr = myStr & " Order by Stcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            ' Read moves to the first row before its fields are used, and HasRows tells whether
            ' the query matched anything at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                myFormParameterStrD = mySqldr.Item("StLayer")
                myFormParameterStrE = mySqldr.Item("StBox")
                myFormParameterStrF = mySqldr.Item("StChannel")
            Else
                myFormParameterStrD = ""
                myFormParameterStrE = ""
                myFormParameterStrF = ""
            End If
        Else
            ' For a serialised item, the lowest active serial (ordered by SN) at the row's main
            ' location is chosen, and its own Locationcode and slot replace the row's values. With
            ' none found, B to F are blank while A keeps the Stcode.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            myStr = "Select  *  From View_stsn  WHERE  Stcode='" & SqlText(GridView.GetFocusedRowCellValue("Stcode")) & "' "
            myStr = myStr & " And  Locationmain='" & SqlText(GridView.GetFocusedRowCellValue("Locationmain")) & "' "
            myStr = myStr & " And  SNstatus='Y' "
            myStr = myStr & " And  SNtype='Y' "
            myStr = myStr & " Order by SN"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                myFormParameterStrB = mySqldr.Item("Locationcode")
                myFormParameterStrC = mySqldr.Item("SN")
                myFormParameterStrD = mySqldr.Item("SNLayer")
                myFormParameterStrE = mySqldr.Item("SNBox")
                myFormParameterStrF = mySqldr.Item("SNChannel")
            Else
                myFormParameterStrB = ""
                myFormParameterStrC = ""
                myFormParameterStrD = ""
                myFormParameterStrE = ""
                myFormParameterStrF = ""
            End If
        End If
        ' Both branches leave a reader and connection open, so one close here covers either.
        mySqldr.Close()
        myConn.Close()
        Close()
    End Sub

    ''' <summary>
    ''' Each filter combo change re-runs the search only with auto-seek on. This also fires while
    ''' ShowCombo and ClearText set their indexes.
    ''' </summary>
    Private Sub ComboStgroupcode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboStgroupcode.SelectedIndexChanged
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub


    ''' <summary>
    ''' The condition decides which of a and b carry the search text, so the grids are refreshed
    ''' under auto-seek.
    ''' </summary>
    Private Sub ComboCond_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboCond.SelectedIndexChanged
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    ''' <summary>
    ''' Changing the location filter refreshes the grids under auto-seek.
    ''' </summary>
    Private Sub ComboStlocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboStlocation.SelectedIndexChanged
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    ''' <summary>
    ''' Narrows the two lower grids to the clicked item. The location grid shows every location of
    ''' that Stcode, ignoring the search filters, and the serial grid shows its active serials at
    ''' the row's Locationmain.
    ''' </summary>
    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        Dim MyDataSet As DataSet
        Dim mStcode, myStr As String
        If GridView.RowCount = 0 Then
            Exit Sub
        End If
        Select Case myDatabasetype  'เลือกการเรียกใช้ database
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        ' The escaped code is reused by both queries.
        mStcode = SqlText(GridView.GetFocusedRowCellValue("Stcode"))
        myStr = "Select * From View_stlocation  Where Stcode='" & mStcode & "' "
        myStr = myStr & "Order By Locationcode"
        With myConn
            If .State = ConnectionState.Open Then
                .Close()
            End If
            .ConnectionString = myStrConn
            .Open()
        End With

        Select Case myDatabasetype
            Case 0
                myAdapter = New OleDbDataAdapter
                myAdapter.SelectCommand = New OleDbCommand(myStr, myConn)
            Case 1
                myAdapter = New SqlClient.SqlDataAdapter
                myAdapter.SelectCommand = New SqlClient.SqlCommand(myStr, myConn)
            Case 2
                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStr, myConn)
        End Select

        MyDataSet = New DataSet
        myAdapter.Fill(MyDataSet, "View_stlocation")

        GridControlLocation.DataSource = MyDataSet.Tables("View_stlocation")

        ' The connection is still open after the first Fill; it is closed and reopened anyway
        ' before the second adapter is built.
        myStr = "Select  *  From View_stsn  WHERE   Stcode='" & mStcode & "' "
        myStr = myStr & " And Locationmain='" & SqlText(GridView.GetFocusedRowCellValue("Locationmain")) & "' "
        myStr = myStr & " And SNstatus='Y' "
        myStr = myStr & " Order by SN"
        With myConn
            If .State = ConnectionState.Open Then
                .Close()
            End If
            .ConnectionString = myStrConn
            .Open()
        End With

        Select Case myDatabasetype
            Case 0
                myAdapter = New OleDbDataAdapter
                myAdapter.SelectCommand = New OleDbCommand(myStr, myConn)
            Case 1
                myAdapter = New SqlClient.SqlDataAdapter
                myAdapter.SelectCommand = New SqlClient.SqlCommand(myStr, myConn)
            Case 2
                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStr, myConn)
        End Select

        MyDataSet = New DataSet
        myAdapter.Fill(MyDataSet, "View_stsn")

        GridControlSN.DataSource = MyDataSet.Tables("View_stsn")
        myConn.Close()
    End Sub

    ''' <summary>
    ''' Shows only the active serials in the clicked slot. The row's StLayer, StBox and StChannel
    ''' must equal SNLayer, SNBox and SNChannel exactly. Empty cells become '' through SqlText, so a
    ''' slot with no layer matches only serials whose layer is stored as ''.
    ''' </summary>
    Private Sub GridViewLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewLocation.Click
        Dim MyDataSet As DataSet
        Dim Stcode, Locationcode, SnLayer, SnBox, SnChannel, myStr As String

        If GridViewLocation.RowCount = 0 Then
            Exit Sub
        End If
        Select Case myDatabasetype  'เลือกการเรียกใช้ database
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Stcode = SqlText(GridViewLocation.GetFocusedRowCellValue("Stcode"))
        Locationcode = SqlText(GridViewLocation.GetFocusedRowCellValue("Locationcode"))
        SnLayer = SqlText(GridViewLocation.GetFocusedRowCellValue("StLayer"))
        SnBox = SqlText(GridViewLocation.GetFocusedRowCellValue("StBox"))
        SnChannel = SqlText(GridViewLocation.GetFocusedRowCellValue("StChannel"))

        myStr = "Select  *  From View_stsn  WHERE Stcode='" & Stcode & "' "
        myStr = myStr & " And Locationcode='" & Locationcode & "' And SNLayer='" & SnLayer & "' And SNBox='" & SnBox & "' And SNChannel='" & SnChannel & "' "
        myStr = myStr & " And SNstatus='Y' "
        myStr = myStr & " Order by SN"
        With myConn
            If .State = ConnectionState.Open Then
                .Close()
            End If
            .ConnectionString = myStrConn
            .Open()
        End With

        Select Case myDatabasetype
            Case 0
                myAdapter = New OleDbDataAdapter
                myAdapter.SelectCommand = New OleDbCommand(myStr, myConn)
            Case 1
                myAdapter = New SqlClient.SqlDataAdapter
                myAdapter.SelectCommand = New SqlClient.SqlCommand(myStr, myConn)
            Case 2
                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStr, myConn)
        End Select

        MyDataSet = New DataSet
        myAdapter.Fill(MyDataSet, "View_stsn")

        GridControlSN.DataSource = MyDataSet.Tables("View_stsn")
        myConn.Close()
    End Sub

    ''' <summary>
    ''' Returns the clicked location row. Non-serial items take Locationcode and the slot straight
    ''' from the row without a query, with Convert.ToString turning empty cells into ''. Serialised
    ''' items take the first active serial in that exact slot and keep the row's slot values; with
    ''' none found, B to F are blank.
    ''' </summary>
    Private Sub GridViewLocation_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewLocation.DoubleClick
        Dim mSNtype, myStr As String
        If GridViewLocation.RowCount = 0 Then
            Exit Sub
        End If

        Select Case myDatabasetype  'เลือกการเรียกใช้ database
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select


        mSNtype = GridViewLocation.GetFocusedRowCellValue("SNtype")
        myFormParameterStrA = GridViewLocation.GetFocusedRowCellValue("Stcode")     'รหัสสินค้า
        If mSNtype <> "Y" Then
            myFormParameterStrB = GridViewLocation.GetFocusedRowCellValue("Locationcode")   'รหัสคลังสิคนคา
            myFormParameterStrC = ""
            myFormParameterStrD = Convert.ToString(GridViewLocation.GetFocusedRowCellValue("StLayer"))     'ชั้น
            myFormParameterStrE = Convert.ToString(GridViewLocation.GetFocusedRowCellValue("StBox"))       'กล่อง
            myFormParameterStrF = Convert.ToString(GridViewLocation.GetFocusedRowCellValue("StChannel"))   'ช่อง
        Else
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' ทำการค้นหาใน SN
            myStr = "Select * From View_stsn Where Stcode='" & SqlText(GridViewLocation.GetFocusedRowCellValue("Stcode")) & "' "
            myStr = myStr & " And  Locationcode='" & SqlText(GridViewLocation.GetFocusedRowCellValue("Locationcode")) & "' "
            myStr = myStr & " And  SNLayer='" & SqlText(GridViewLocation.GetFocusedRowCellValue("StLayer")) & "' "
            myStr = myStr & " And  SNBox='" & SqlText(GridViewLocation.GetFocusedRowCellValue("StBox")) & "' "
            myStr = myStr & " And  SNChannel='" & SqlText(GridViewLocation.GetFocusedRowCellValue("StChannel")) & "' "
            myStr = myStr & " And  SNstatus='Y' "
            myStr = myStr & " And  SNtype='Y' "
            myStr = myStr & " Order by SN"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                myFormParameterStrB = mySqldr.Item("Locationcode")   'รหัสคลัง
                myFormParameterStrC = mySqldr.Item("SN")       'Serial Number
                myFormParameterStrD = Convert.ToString(GridViewLocation.GetFocusedRowCellValue("StLayer"))     'ชั้น
                myFormParameterStrE = Convert.ToString(GridViewLocation.GetFocusedRowCellValue("StBox"))     'กล่อง
                myFormParameterStrF = Convert.ToString(GridViewLocation.GetFocusedRowCellValue("StChannel"))     'ช่อง
            Else
                myFormParameterStrB = ""
                myFormParameterStrC = ""
                myFormParameterStrD = ""
                myFormParameterStrE = ""
                myFormParameterStrF = ""
            End If
            ' The reader and connection exist only on the serial branch, so they are closed inside
            ' it.
            mySqldr.Close()
            myConn.Close()
        End If
        Me.Close()

    End Sub
    ''' <summary>
    ''' Returns the clicked serial row. Non-serial rows hand back their own location and slot with
    ''' no query. For serialised rows the exact SN is looked up again with SNstatus and SNtype 'Y'.
    ''' If it no longer matches, B to F are blank; otherwise the query's Locationcode and SN are
    ''' returned with the row's slot.
    ''' </summary>
    Private Sub GridViewSN_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSN.DoubleClick
        Dim mSNtype, myStr As String
        If GridViewSN.RowCount = 0 Then
            Exit Sub
        End If

        Select Case myDatabasetype  'เลือกการเรียกใช้ database
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        mSNtype = GridViewSN.GetFocusedRowCellValue("SNtype")
        myFormParameterStrA = GridViewSN.GetFocusedRowCellValue("Stcode")     'รหัสสินค้า
        If mSNtype <> "Y" Then
            myFormParameterStrB = GridViewSN.GetFocusedRowCellValue("Locationcode")   'รหัสคลังสิคนคา
            myFormParameterStrC = ""
            myFormParameterStrD = GridViewSN.GetFocusedRowCellValue("SNLayer")     'ชั้น
            myFormParameterStrE = GridViewSN.GetFocusedRowCellValue("SNBox")       'กล่อง
            myFormParameterStrF = GridViewSN.GetFocusedRowCellValue("SNChannel")   'ช่อง
        Else
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' ทำการค้นหาใน SN
            myStr = "Select * From View_stsn Where Stcode='" & SqlText(GridViewSN.GetFocusedRowCellValue("Stcode")) & "' "
            myStr = myStr & " And  Locationcode='" & SqlText(GridViewSN.GetFocusedRowCellValue("Locationcode")) & "' "
            myStr = myStr & " And  SN='" & SqlText(GridViewSN.GetFocusedRowCellValue("SN")) & "' "
            myStr = myStr & " And  SNstatus='Y' "
            myStr = myStr & " And  SNtype='Y' "
            myStr = myStr & " Order by SN"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                myFormParameterStrB = mySqldr.Item("Locationcode")   'รหัสคลัง
                myFormParameterStrC = mySqldr.Item("SN")       'Serial Number
                myFormParameterStrD = GridViewSN.GetFocusedRowCellValue("SNLayer")     'ชั้น
                myFormParameterStrE = GridViewSN.GetFocusedRowCellValue("SNBox")     'กล่อง
                myFormParameterStrF = GridViewSN.GetFocusedRowCellValue("SNChannel")     'ช่อง
            Else
                myFormParameterStrB = ""
                myFormParameterStrC = ""
                myFormParameterStrD = ""
                myFormParameterStrE = ""
                myFormParameterStrF = ""
            End If
            mySqldr.Close()
            myConn.Close()
        End If
        Me.Close()
    End Sub
End Class
