' Provides a stock-code lookup form. On load it applies this form's language file, fills the group
' and location filter combos from the database, and runs a search straight away when auto seek is
' "Y". SeekData builds parameterized LIKE queries from the search text, the condition combo and
' the two radio buttons, then fills the main grid from StcodeMain and the second grid from
' View_stlocation. Clicking a row in one grid narrows the other grid to that code. A double-click
' stores the chosen Stcode in the shared myFormParameterStrA and closes the form, which is how the
' selection leaves it. Every method that queries builds the shared myConn for the provider chosen
' by myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL), and AddParam and SetParams keep the
' placeholder text and the value list in step.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class Frm_seekstcode
    ''' <summary>
    ''' Prefix placed before every exception message this form shows. SetLanguage replaces it when
    ''' the language file has a MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Startup order: language text first, then the filter combos from the database, then the
    ''' default inputs, and finally an optional immediate search.
    ''' </summary>
    Private Sub Frm_seekstcode_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ShowCombo()
        ClearText()

        ' Reset before any choice is made, so closing the form without a double-click leaves the
        ' shared result empty.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub
    Public Sub SetLanguage()
        ' The file is named after the form (Me.Name) and sits in the Language folder beside the
        ' executable. If it is absent, the designer captions stay and mErrorMsg keeps its default.
        Dim FileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        If IO.File.Exists(FileName) = False Then
            Exit Sub
        End If

        Using MyFile As IO.StreamReader = IO.File.OpenText(FileName)
            Dim mLineText As String = MyFile.ReadLine
            Dim vDetail As String
            Dim lDetail() As String

            ComboCond.Items.Clear()
            Do While (Not mLineText Is Nothing)
                ' Each line is comma separated. Field 0 is a tag that picks the helper for the
                ' rest of the fields: a line starting "BTN," goes to ShowLangText and one starting
                ' "GRD1," goes to the second grid. Lines with any other tag are passed over.
                lDetail = Split(mLineText, ",")
                vDetail = Trim(lDetail(0))
                If vDetail = "LAB" Or vDetail = "BTN" Or vDetail = "CHB" Or vDetail = "TOT" Or vDetail = "GRB" Or vDetail = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, lDetail)
                End If
                If vDetail = "RBT" Then
                    ShowLangRadio(Me, TabControl, lDetail)
                End If

                If vDetail = "CMB" Then
                    ShowLangCombo(Me, TabControl, lDetail)
                End If

                If vDetail = "FRM" Then
                    ShowLangForm(Me, lDetail)
                End If

                If vDetail = "TST" Or vDetail = "TSP" Then
                    ShowLangToolStrip(Me, lDetail)
                End If
                If vDetail = "GRD" Then
                    ShowLangGrid(Me, GridView, lDetail)
                End If

                If vDetail = "GRD1" Then
                    ShowLangGrid(Me, GridView1, lDetail)
                End If
                If vDetail = "MSG" Then
                    ' A MSG line must have at least a second field. Only the ERR kind is used
                    ' here, and it replaces the error prefix.
                    If lDetail(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(lDetail(1), lDetail)
                    End If
                End If
                mLineText = MyFile.ReadLine
                ' Reading stops at the first blank or whitespace-only line as well as at end of
                ' file. At end of file ReadLine returns Nothing and Trim of Nothing gives an empty
                ' string, so both cases leave through this test.
                If Trim(mLineText).Length = 0 Then
                    Exit Do
                End If
            Loop
            MyFile.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Keyboard map: Enter and Down move focus forward by sending Tab, Up sends Shift+Tab, F4
    ''' resets the inputs, F7 searches and F9 closes.
    ''' </summary>
    Private Sub Frm_seekstcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
            Else
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If

    End Sub
    Private Sub Frm_seekstcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, so the key press goes no further once KeyDown has
        ' already moved the focus.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub

    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Fills the group and location filter combos. Each list gets a leading ALL entry (the Thai
    ''' caption when myLanguage is "TH"), followed by one "code=description" item per row, ordered
    ''' by code. The ALL entry has no "=", so GetStgroupcode and GetLocationcode turn it into no
    ''' filter. A table with no rows leaves its combo empty with nothing selected.
    ''' </summary>
    Private Sub ShowCombo()
        ' Picks the connection and command pair for myDatabasetype: 0 OleDb, 1 SQL Server client,
        ' 2 MySQL. Any other value keeps whatever objects the shared variables already hold.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim ds As DataSet
        Dim mSql As String = ""

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mSql = "Select * From Stgroupcode Order by Stgroupcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboStgroupcode.Items.Clear()
            If mySqldr.HasRows = True Then
                If myLanguage = "TH" Then
                    ComboStgroupcode.Items.Add("ทั้งหมด")
                Else
                    ComboStgroupcode.Items.Add("ALL")
                End If

                Do While mySqldr.Read
                    ' Builds each item from code and description; for example, code "A01" with
                    ' description "Widgets" becomes "A01=Widgets". The code part is recovered
                    ' later by splitting at the first "=".
                    ComboStgroupcode.Items.Add(mySqldr.Item("Stgroupcode") + "=" + mySqldr.Item("Stgroupdes"))
                Loop
                ComboStgroupcode.SelectedIndex = 0
            End If
            ' The first reader is closed and the connection reopened before the second query, so
            ' the shared connection is free to carry the next reader.
            mySqldr.Close()

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()


            mSql = "Select * From Locationcode Order by Locationcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboStlocation.Items.Clear()
            If mySqldr.HasRows = True Then
                If myLanguage = "TH" Then
                    ComboStlocation.Items.Add("ทั้งหมด")
                Else
                    ComboStlocation.Items.Add("ALL")
                End If


                Do While mySqldr.Read
                    ComboStlocation.Items.Add(mySqldr.Item("Locationcode") + "=" + mySqldr.Item("Locationdes"))
                Loop
                ComboStlocation.SelectedIndex = 0
            End If

            myConn.Close()
        Catch ex As Exception
            ' A failure in either query shows the prefix plus the exception text. A combo filled
            ' before the failure keeps its items.
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Default inputs: empty search text, the first condition, and RadioButton1 (text search rather
    ''' than code search) checked and focused.
    ''' </summary>
    Private Sub ClearText()
        TxtSeek.Text = ""
        ComboCond.SelectedIndex = 0
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub BtnSeek_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Function AddParam(ByVal mParams As List(Of String), ByVal mValue As String) As String
        mParams.Add(If(mValue, ""))
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@p" & mParams.Count
    End Function

    Private Sub SetParams(ByVal mCommand As Object, ByVal mParams As List(Of String))
        For i As Integer = 0 To mParams.Count - 1
            mCommand.Parameters.AddWithValue("@p" & (i + 1), mParams(i))
        Next
    End Sub

    ''' <summary>
    ''' Runs the search into both grids. The first character of ComboCond selects the text column:
    ''' "1" is Stdes, "2" is Stname, and anything else is Stdes or Stname. RadioButton1 searches
    ''' that text, while RadioButton2 searches Stcode instead. Every condition is a LIKE with "%" on
    ''' both sides, so matches are substrings anywhere in the column.
    ''' </summary>
    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select


        Dim ds As DataSet
        Dim mSql As String = ""
        Dim mParams As New List(Of String)
        Dim Stgroupcode As String
        Dim Locationcode As String
        ' With the ALL entry chosen, these return Nothing, which concatenates as an empty string.
        ' The pattern then becomes "%%", and that filter matches every non-null value. A chosen
        ' code such as "A01" also matches longer codes that contain it, such as "A010".
        Stgroupcode = GetStgroupcode()
        Locationcode = GetLocationcode()

        If Mid(ComboCond.Text, 1, 1) = "1" Then
            If RadioButton1.Checked = True Then
                mSql = "Select * From StcodeMain Where Stdes Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & " "
                mSql = mSql + " And Stgroupcode Like " & AddParam(mParams, "%" & Stgroupcode & "%") & " "
                ' The main table filters location on its Locationmain column, while the view query
                ' further down filters on Locationcode.
                mSql = mSql + " And Locationmain Like " & AddParam(mParams, "%" & Locationcode & "%") & " "
                mSql = mSql + "Order By Stcode"

            End If
            If RadioButton2.Checked = True Then
                mSql = "Select * From StcodeMain Where Stcode Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & "  "
                mSql = mSql + " And Stgroupcode Like " & AddParam(mParams, "%" & Stgroupcode & "%") & " "
                mSql = mSql + " And Locationmain Like " & AddParam(mParams, "%" & Locationcode & "%") & " "
                mSql = mSql + "Order By Stcode"

            End If
        ElseIf Mid(ComboCond.Text, 1, 1) = "2" Then
            If RadioButton1.Checked = True Then
                mSql = "Select * From StcodeMain Where Stname Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & " "
                mSql = mSql + " And Stgroupcode Like " & AddParam(mParams, "%" & Stgroupcode & "%") & " "
                mSql = mSql + " And Locationmain Like " & AddParam(mParams, "%" & Locationcode & "%") & " "
                mSql = mSql + "Order By Stcode"

            End If
            If RadioButton2.Checked = True Then
                mSql = "Select * From StcodeMain Where Stcode Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & "  "
                mSql = mSql + " And Stgroupcode Like " & AddParam(mParams, "%" & Stgroupcode & "%") & " "
                mSql = mSql + " And Locationmain Like " & AddParam(mParams, "%" & Locationcode & "%") & " "
                mSql = mSql + "Order By Stcode"

            End If
        Else
            If RadioButton1.Checked = True Then
                ' Worked example: with condition "3" and RadioButton1, the search text is added
                ' twice. The parameters are @p1 for Stdes, @p2 for Stname, @p3 for group and @p4
                ' for location. Under OleDb the same statement carries four "?" markers, bound in
                ' that order.
                mSql = "Select * From StcodeMain Where (Stdes Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & "  Or Stname Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & ")"
                mSql = mSql + " And Stgroupcode Like " & AddParam(mParams, "%" & Stgroupcode & "%") & " "
                mSql = mSql + " And Locationmain Like " & AddParam(mParams, "%" & Locationcode & "%") & " "
                mSql = mSql + " Order By Stcode"
            End If
            If RadioButton2.Checked = True Then
                mSql = "Select * From StcodeMain Where Stcode Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & "  "
                mSql = mSql + " And Stgroupcode Like " & AddParam(mParams, "%" & Stgroupcode & "%") & " "
                mSql = mSql + " And Locationmain Like " & AddParam(mParams, "%" & Locationcode & "%") & " "
                mSql = mSql + "Order By Stcode"

            End If
        End If

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)

                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            ' Parameters are bound once the provider-specific command exists and before Fill runs
            ' it on the already open connection.
            SetParams(myAdapter.SelectCommand, mParams)
            ds = New DataSet
            ' A new DataSet is created on each search and the grid is rebound to its table, so
            ' earlier results are replaced, not merged.
            myAdapter.Fill(ds, "Stcodemain")

            GridControl.DataSource = ds.Tables("Stcodemain")

            ' Clearing restarts AddParam numbering at @p1 for the second statement. Without it,
            ' the new placeholders would be numbered after the first query's values, which
            ' SetParams would still bind first.
            mParams.Clear()
            If Mid(ComboCond.Text, 1, 1) = "1" Then
                If RadioButton1.Checked = True Then
                    mSql = "Select * From View_stlocation Where Stdes Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & " "
                    mSql = mSql + " And Stgroupcode Like " & AddParam(mParams, "%" & Stgroupcode & "%") & " "
                    mSql = mSql + " And Locationcode Like " & AddParam(mParams, "%" & Locationcode & "%") & " "
                    mSql = mSql + "Order By Stcode"

                End If
                ' In Stcode mode the view query filters only by code, so the group and location
                ' combos do not narrow the second grid.
                If RadioButton2.Checked = True Then
                    mSql = "Select * From View_stlocation Where Stcode Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & " Order By Stcode"
                End If
            ElseIf Mid(ComboCond.Text, 1, 1) = "2" Then
                If RadioButton1.Checked = True Then
                    ' In name mode every pattern here has a leading and a trailing "%".
                    mSql = "Select * From View_stlocation Where Stname Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & " "
                    mSql = mSql + " And Stgroupcode Like " & AddParam(mParams, "%" & Stgroupcode & "%") & " "
                    mSql = mSql + " And Locationcode Like " & AddParam(mParams, "%" & Locationcode & "%") & " "
                    mSql = mSql + "Order By Stcode"
                End If
                If RadioButton2.Checked = True Then
                    mSql = "Select * From View_stlocation Where Stcode Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & " Order By Stcode"
                End If
            Else
                If RadioButton1.Checked = True Then
                    mSql = "Select * From View_stlocation Where (Stdes Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & "  Or Stname Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & ")"
                    mSql = mSql + " And Stgroupcode Like " & AddParam(mParams, "%" & Stgroupcode & "%") & " "
                    mSql = mSql + " And Locationcode Like " & AddParam(mParams, "%" & Locationcode & "%") & " "
                    mSql = mSql + " Order By Stcode"
                End If
                If RadioButton2.Checked = True Then
                    mSql = "Select * From View_stlocation Where Stcode Like " & AddParam(mParams, "%" & TxtSeek.Text & "%") & " Order By Stcode"
                End If

            End If

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)

                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            SetParams(myAdapter.SelectCommand, mParams)
            ds = New DataSet
            myAdapter.Fill(ds, "View_stlocation")

            ' The second grid shows one row per stock and location pair from the view, in Stcode
            ' order.
            GridControl1.DataSource = ds.Tables("View_stlocation")

            myConn.Close()
        Catch ex As Exception
            ' If the first query fails, the second grid keeps its previous content. If only the
            ' second fails, the main grid already holds the new results.
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Returns the code part of the group combo text. The loop runs from the second-to-last
    ''' character down to the first and keeps overwriting the result, so the leftmost "=" wins. For
    ''' "A01=Widgets" (length 11), "=" is found at position 4 and Mid(text,1,3) gives "A01". Text
    ''' with no "=", such as the ALL entry, never assigns, and the function returns Nothing.
    ''' </summary>
    Function GetStgroupcode() As String
        For i As Integer = Me.ComboStgroupcode.Text.Length - 1 To 1 Step -1
            If Mid(ComboStgroupcode.Text, i, 1) = "=" Then
                GetStgroupcode = Mid(ComboStgroupcode.Text, 1, i - 1)
            End If
        Next
    End Function
    ''' <summary>
    ''' Applies the same leftmost-"=" rule to the location combo, returning Nothing for the ALL
    ''' entry.
    ''' </summary>
    Function GetLocationcode() As String
        For i As Integer = Me.ComboStlocation.Text.Length - 1 To 1 Step -1
            If Mid(ComboStlocation.Text, i, 1) = "=" Then
                GetLocationcode = Mid(ComboStlocation.Text, 1, i - 1)
            End If
        Next
    End Function
    Private Sub GridView_DoubleClick(sender As System.Object, e As System.EventArgs) Handles GridView.DoubleClick
        If GridView.RowCount = 0 Then Return
        ' The chosen code goes into the shared myFormParameterStrA, which is how the selection
        ' leaves this form. GetFocusedRowCellValue returns Object, which is converted to String on
        ' assignment.
        myFormParameterStrA = GridView.GetFocusedRowCellValue("Stcode")
        Close()
    End Sub

    ''' <summary>
    ''' Reruns SeekData only when auto seek is "Y". The handlers for ComboCond and ComboStlocation
    ''' follow the same rule.
    ''' </summary>
    Private Sub ComboStgroupcode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        If mySeekauto = "Y" Then
            SeekData()
        End If

    End Sub

    Private Sub ComboCond_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        If mySeekauto = "Y" Then
            SeekData()
        End If

    End Sub

    Private Sub ComboStlocation_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        If mySeekauto = "Y" Then
            SeekData()
        End If

    End Sub

    Private Sub GridView_Click(sender As System.Object, e As System.EventArgs) Handles GridView.Click
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim ds As DataSet
        Dim mSql As String = ""
        Dim mParams As New List(Of String)
        Dim mStcode As String


        'รหัสสินค้า คลังสินค้า 1 รายการ
        If GridView.RowCount = 0 Then Return

        ' Reached only when the grid has rows. An empty grid returns before the query, leaving the
        ' connection built above unopened.
        mStcode = GridView.GetFocusedRowCellValue("Stcode")
        mSql = "Select * From View_stlocation  Where Stcode=" & AddParam(mParams, mStcode) & " "
        mSql = mSql + "Order By Locationcode"
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()


            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)

                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            SetParams(myAdapter.SelectCommand, mParams)
            ds = New DataSet
            myAdapter.Fill(ds, "View_stlocation")

            GridControl1.DataSource = ds.Tables("View_stlocation")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works in the reverse direction: a click in the location grid reloads the main grid with the
    ''' Stcodemain rows whose Stcode equals the clicked code, replacing the search results there.
    ''' </summary>
    Private Sub GridView1_Click(sender As System.Object, e As System.EventArgs) Handles GridView1.Click
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim ds As DataSet
        Dim mSql As String = ""
        Dim mParams As New List(Of String)
        Dim mStcode As String


        'รหัสสินค้า คลังสินค้า 1 รายการ
        If GridView1.RowCount = 0 Then Return

        mStcode = GridView1.GetFocusedRowCellValue("Stcode")
        ' No ORDER BY is needed here, since the filter is an exact code match.
        mSql = "Select * From Stcodemain  Where Stcode=" & AddParam(mParams, mStcode) & " "
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()


            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)

                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            SetParams(myAdapter.SelectCommand, mParams)
            ds = New DataSet
            myAdapter.Fill(ds, "Stcodemain")

            GridControl.DataSource = ds.Tables("Stcodemain")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Takes the Stcode of the focused row in GridView, the main grid, checks that grid's row
    ''' count, stores the code in myFormParameterStrA and closes.
    ''' </summary>
    Private Sub GridView1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles GridView1.DoubleClick
        If GridView.RowCount = 0 Then Return
        myFormParameterStrA = GridView.GetFocusedRowCellValue("Stcode")
        Close()
    End Sub
End Class
