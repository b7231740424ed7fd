' Lets the user search tool codes and pick one: it loads a location filter from Locationcode,
' queries Toolcodemain and View_toollocation with the typed text, and shows the results in two
' linked grids. On load it localizes captions from a language file, fills the location list,
' resets the inputs and may search at once when mySeekauto is "Y". Every query builds its own
' connection and command or adapter in the shared myConn, myCmd and myAdapter. It picks the
' provider from myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL) and opens with myStrConn. A
' double-click hands the chosen Toolcode back through the shared myFormParameterStrA and closes
' the form.
Imports System.Data
Imports System.Data.Sql
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_seektoolcode
    ''' <summary>
    ''' Prefix put before every exception message this form shows; an MSG line whose second field is
    ''' ERR replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Text of the first location entry, which applies no location filter; an MSG line with MAL
    ''' replaces it, which is why SetLanguage must run before ShowCombo adds it.
    ''' </summary>
    Dim mAll As String = "ทั้งหมด"

    ''' <summary>
    ''' Order matters: SetLanguage must localize mAll before ShowCombo uses it, and ClearText needs
    ''' ComboCond to hold items already. Clearing myFormParameterStrA leaves it empty if the form is
    ''' closed without a double-click.
    ''' </summary>
    Private Sub Frm_seektoolcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ShowCombo()
        ClearText()
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then SeekData()
    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns beside the executable, one comma-separated entry per
    ''' line whose first field is a tag choosing which helper applies it; a missing file keeps the
    ''' built-in texts.
    ''' </summary>
    Sub SetLanguage()
        Dim myfn As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(myfn) Then Exit Sub
        Using objReader As StreamReader = File.OpenText(myfn)
            Dim myStr As String
            myStr = objReader.ReadLine
            ComboCond.Items.Clear()
            Do While Not myStr Is Nothing
                ' MSG lines need at least a second field holding ERR or MAL; other tags pass the
                ' whole split line to their helper.
                Dim myStr1() As String = Split(myStr, ",")
                Dim tname As String = Trim(myStr1(0))
                If tname = "LAB" Or tname = "BTN" Or tname = "CHB" Or tname = "TOT" Or tname = "GRB" Or tname = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, myStr1)
                End If
                If tname = "RBT" Then ShowLangRadio(Me, TabControl, myStr1)
                If tname = "CMB" Then ShowLangCombo(Me, TabControl, myStr1)
                If tname = "FRM" Then ShowLangForm(Me, myStr1)
                If tname = "TST" Or tname = "TSP" Then ShowLangToolStrip(Me, myStr1)
                If tname = "GRD" Then ShowLangGrid(Me, GridView, myStr1)
                If tname = "GRD1" Then ShowLangGrid(Me, GridView1, myStr1)
                If tname = "MSG" Then
                    If myStr1(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myStr1(1), myStr1)
                    End If
                    If myStr1(1) = "MAL" Then
                        mAll = ShowLangMSG(myStr1(1), myStr1)
                    End If
                End If
                myStr = objReader.ReadLine
                ' Reading stops at the first blank line; at end of file ReadLine returns Nothing
                ' and VB's Trim turns that into an empty string, so the same check ends the loop.
                If Trim(myStr).Length = 0 Then
                    Exit Do
                End If
            Loop
            objReader.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Enter and Down move focus forward with a simulated Tab, Up moves back with Shift+Tab; F4
    ''' resets the inputs, F7 searches and F9 closes.
    ''' </summary>
    Private Sub Frm_seektoolcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        ' Ctrl+L opens the language editor for this form unless myVersion is "SS", passing the
        ' form name through myFormParameterStrA, which overwrites any value held there.
        If e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myfrm As New Frm_language
                myfrm.Location = New Point(129, 101)
                myfrm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seektoolcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled so it is not passed on to the focused control.
        If e.KeyChar = Chr(&HD) Then
            e.Handled = True
        End If
    End Sub
   
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Loads the location filter from table Locationcode through the shared reader mySqldr; each
    ''' item is "code=description" so GetLocationcode can cut the code back out.
    ''' </summary>
    Private Sub ShowCombo()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim myDs As DataSet
        Dim sql As String = ""
        Dim myDR As OleDbDataReader
        Dim myDR1 As SqlDataReader
        Dim myDR2 As MySqlDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Locationcode Order by Locationcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ComboToollocation.Items.Clear()
            ' With no rows the combo stays empty and nothing is selected, so GetLocationcode sees
            ' empty text and returns Nothing.
            If mySqldr.HasRows = True Then
                ' Index 0 holds no "=", so choosing it makes the location filter match every row
                ' whose location is not null.
                ComboToollocation.Items.Add(mAll)
                Do While mySqldr.Read
                    ComboToollocation.Items.Add(mySqldr.Item("Locationcode") + "=" + mySqldr.Item("Locationdes"))
                Loop
                ComboToollocation.SelectedIndex = 0
            End If
            mySqldr.Close()
            myConn.Close()
           
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the search box, the condition combo and the search-mode radio; ComboCond must already
    ''' hold at least one item or setting SelectedIndex to 0 throws.
    ''' </summary>
    Private Sub ClearText()
        TxtSeek.Text = ""
        ComboCond.SelectedIndex = 0
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub
    
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    ''' <summary>
    ''' Escapes a value for a single-quoted SQL literal by doubling quotes, so O'Neil becomes
    ''' O''Neil; for MySQL (type 2) backslashes are doubled first because MySQL reads them as escape
    ''' characters in string literals. Nothing is returned unchanged.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        If myDatabasetype = 2 Then value = value.Replace("\", "\\")
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Runs two searches on one connection: the first fills GridControl from Toolcodemain, the
    ''' second fills GridControl1 from View_toollocation. The first character of ComboCond's text
    ''' picks the column: "1" searches Tooldes, "2" Toolname, anything else either one; RadioButton2
    ''' searches Toolcode whatever that character is.
    ''' </summary>
    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim myDs As DataSet
        Dim sql As String = ""
        Dim lcode As String
        ' Nothing from GetLocationcode concatenates as an empty string, giving Like '%%', so no
        ' location is filtered out; a code such as A01 is a substring match and also matches
        ' longer values containing it, such as A010.
        lcode = SqlText(GetLocationcode())
        If Mid(ComboCond.Text, 1, 1) = "1" Then
            If RadioButton1.Checked Then
                sql = "Select * From Toolcodemain Where Tooldes Like '%" & SqlText(TxtSeek.Text) & "%' "
                sql = sql & " And Locationmain Like '%" & lcode & "%' "
                sql = sql & "Order By Toolcode"
            End If
            If RadioButton2.Checked Then
                sql = "Select * From Toolcodemain Where Toolcode Like '%" & SqlText(TxtSeek.Text) & "%'  "
                sql = sql & " And Locationmain Like '%" & lcode & "%' "
                sql = sql & "Order By Toolcode"
            End If
        ElseIf Mid(ComboCond.Text, 1, 1) = "2" Then
            If RadioButton1.Checked Then
                sql = "Select * From Toolcodemain Where Toolname Like '%" & SqlText(TxtSeek.Text) & "%' "
                sql = sql & " And Locationmain Like '%" & lcode & "%' "
                sql = sql & "Order By Toolcode"
            End If
            If RadioButton2.Checked Then
                sql = "Select * From Toolcodemain Where Toolcode Like '%" & SqlText(TxtSeek.Text) & "%'  "
                sql = sql & " And Locationmain Like '%" & lcode & "%' "
                sql = sql & "Order By Toolcode"
            End If
        Else
            If RadioButton1.Checked Then
                ' The parentheses keep the Or inside the text match so the location condition
                ' applies to both columns.
                sql = "Select * From Toolcodemain Where (Tooldes Like '%" & SqlText(TxtSeek.Text) & "%'  Or " & _
                     "Toolname Like '%" & SqlText(TxtSeek.Text) & "%')"
                sql = sql & " And Locationmain Like '%" & lcode & "%' "
                sql = sql & " Order By Toolcode"
            End If
            If RadioButton2.Checked Then
                sql = "Select * From Toolcodemain Where Toolcode Like '%" & SqlText(TxtSeek.Text) & "%'  "
                sql = sql & " And Locationmain Like '%" & lcode & "%' "
                sql = sql & "Order By Toolcode"
            End If
        End If
        ' If the first fill throws, the message box appears and GridControl1 keeps whatever it
        ' showed before.
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The adapter's provider must match the connection created at the top, since each
            ' provider's command takes its own provider's connection.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(sql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(sql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(sql, myConn)
            End Select
            myDs = New DataSet
            ' Fill names the table Toolcodemain inside a fresh DataSet, and the grid binds to that
            ' table by the same name.
            myAdapter.Fill(myDs, "Toolcodemain")
            GridControl.DataSource = myDs.Tables("Toolcodemain")

            ' Same choice of column for the location view, but with RadioButton2 the location
            ' condition is left out, so every location holding a matching tool code is listed.
            If Mid(ComboCond.Text, 1, 1) = "1" Then
                If RadioButton1.Checked Then
                    sql = "Select * From View_toollocation Where Tooldes Like '%" & SqlText(TxtSeek.Text) & "%' "
                    sql = sql & " And Locationcode Like '%" & lcode & "%' "
                    sql = sql & "Order By Toolcode"
                End If
                If RadioButton2.Checked Then
                    sql = "Select * From View_toollocation Where Toolcode Like '%" & SqlText(TxtSeek.Text) & "%' Order By Toolcode"
                End If
            ElseIf Mid(ComboCond.Text, 1, 1) = "2" Then
                If RadioButton1.Checked Then
                    sql = "Select * From View_toollocation Where Toolname Like '%" & SqlText(TxtSeek.Text) & "%' "
                    sql = sql & " And Locationcode Like '%" & lcode & "%' "
                    sql = sql & "Order By Toolcode"
                End If
                If RadioButton2.Checked Then
                    sql = "Select * From View_toollocation Where Toolcode Like '%" & SqlText(TxtSeek.Text) & "%' Order By Toolcode"
                End If
            Else
                If RadioButton1.Checked Then
                    sql = "Select * From View_toollocation Where (Tooldes Like '%" & SqlText(TxtSeek.Text) & "%'  Or " & _
                    "Toolname Like '%" & SqlText(TxtSeek.Text) & "%')"
                    sql = sql & " And Locationcode Like '%" & lcode & "%' "
                    sql = sql & " Order By Toolcode"
                End If
                If RadioButton2.Checked Then
                    sql = "Select * From View_toollocation Where Toolcode Like '%" & SqlText(TxtSeek.Text) & "%' Order By Toolcode"
                End If
            End If
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(sql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(sql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(sql, myConn)
            End Select
            myDs = New DataSet
            myAdapter.Fill(myDs, "View_toollocation")
            GridControl1.DataSource = myDs.Tables("View_toollocation")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the text before the leftmost "=" in the selected location entry. The loop runs from
    ''' the second-to-last character down to the first and overwrites the result at each "=", so the
    ''' last hit kept is the leftmost: for "A1=x=y" hits at 5 then 3 leave "A1". With no "=" nothing
    ''' is assigned and the function returns Nothing.
    ''' </summary>
    Function GetLocationcode() As String
        For i = ComboToollocation.Text.Length - 1 To 1 Step -1
            If Mid(ComboToollocation.Text, i, 1) = "=" Then
                GetLocationcode = Mid(ComboToollocation.Text, 1, i - 1)
            End If
        Next
    End Function

    ''' <summary>
    ''' Hands the focused row's Toolcode out through myFormParameterStrA and closes; an empty grid
    ''' does nothing.
    ''' </summary>
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        If GridView.RowCount = 0 Then
            Exit Sub
        End If
        myFormParameterStrA = GridView.GetFocusedRowCellValue("Toolcode")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reruns the search when automatic searching is on.
    ''' </summary>
    Private Sub ComboCond_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mySeekauto = "Y" Then SeekData()
    End Sub

    Private Sub ComboToollocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mySeekauto = "Y" Then SeekData()
    End Sub

    ''' <summary>
    ''' Clicking a tool in the main grid reloads GridControl1 with every location record of that
    ''' exact Toolcode, ordered by location code; this equality match ignores the location filter
    ''' chosen in the combo.
    ''' </summary>
    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim myDs As DataSet
        Dim sql As String
        Dim code As String
        If GridView.RowCount = 0 Then
            Exit Sub
        End If
        Try
            code = GridView.GetFocusedRowCellValue("Toolcode")
            sql = "Select * From View_toollocation  Where Toolcode='" & SqlText(code) & "' "
            sql = sql & "Order By Locationcode"
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(sql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(sql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(sql, myConn)
            End Select
            myDs = New DataSet
            myAdapter.Fill(myDs, "View_toollocation")
            GridControl1.DataSource = myDs.Tables("View_toollocation")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' The reverse link: clicking a location row reloads GridControl with only the Toolcodemain
    ''' record of that Toolcode.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim myDs As DataSet
        Dim sql As String
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim code As String = GridView1.GetFocusedRowCellValue("Toolcode")
        Try
            ' Equality on the escaped code, so only that exact tool is returned, not codes
            ' containing it.
            sql = "Select * From Toolcodemain  Where Toolcode='" & SqlText(code) & "' "
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(sql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(sql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(sql, myConn)
            End Select
            myDs = New DataSet
            myAdapter.Fill(myDs, "Toolcodemain")
            GridControl.DataSource = myDs.Tables("Toolcodemain")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        If GridView.RowCount = 0 Then
            Exit Sub
        End If
        myFormParameterStrA = GridView.GetFocusedRowCellValue("Toolcode")
        Me.Close()
    End Sub
End Class
