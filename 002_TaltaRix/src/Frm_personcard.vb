' Shows the staff assigned to one service card item in an editable grid, and hands the edited list
' back to the calling form through shared globals. On load, the caller's card number and item come
' in through myFormParameterStrA and myFormParameterStrB, and the matching Servicecardperson rows
' are read into the grid. Person codes typed in the grid or picked from a lookup dialog are
' resolved against the Personcode table. OK copies every grid row with a code into myDsPersonTemp
' and sets the StrA–StrC globals for the caller. mLoop blocks the cell-change handler whenever
' code writes to the grid itself.
Imports DevExpress.XtraGrid.Views.Base
Public Class Frm_personcard
    ''' <summary>
    ''' Prefix put in front of every exception message shown by this form.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' False while code fills or writes grid cells, so GridViewPerson_CellValueChanged does not
    ''' start another lookup from those writes.
    ''' </summary>
    Dim mLoop As Boolean = False

    Private Sub Frm_personcard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControlPerson)
        ' StrC to StrF are cleared before ClearText so that nothing left over from an earlier
        ' dialog reaches the caller.
        myFormParameterStrC = ""
        myFormParameterStrD = ""
        myFormParameterStrE = ""
        myFormParameterStrF = ""
        SetLanguage()
        ClearText()
    End Sub

    ''' <summary>
    ''' Each line of Language\&lt;form name&gt;.ns is comma-separated, and its first field picks
    ''' which helper applies the rest. If the file is missing, the method returns before
    ''' ComboCondition is cleared, so the designer's items stay.
    ''' </summary>
    Private Sub SetLanguage()
        Dim fName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If IO.File.Exists(fName) = False Then Return

        ComboCondition.Items.Clear()
        Using objReader As IO.StreamReader = IO.File.OpenText(fName)
            Dim ln As String = objReader.ReadLine()
            Dim vList() As String
            Dim vCode As String
            Do Until ln Is Nothing
                vList = Split(ln, ",")
                vCode = Trim(vList(0))
                If vCode = "LAB" Or vCode = "BTN" Or vCode = "CHB" Or vCode = "TOT" Or vCode = "GRB" Or vCode = "TAB" Then ShowLangText(Me, TabControl, ToolTip, vList)
                If vCode = "RBT" Then ShowLangRadio(Me, TabControl, vList)
                If vCode = "CMB" Then ShowLangCombo(Me, TabControl, vList)
                If vCode = "FRM" Then ShowLangForm(Me, vList)
                If vCode = "TST" Or vCode = "TSP" Then ShowLangToolStrip(Me, vList)
                If vCode = "GRDP" Then ShowLangGrid(Me, GridViewPerson, vList)
                ln = objReader.ReadLine()
                ' Reading stops at end of file or at the first blank line. Trim of Nothing gives
                ' an empty string, so the last ReadLine also exits here.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Precondition: the caller has set myFormParameterStrA (card number), optionally
    ''' myFormParameterStrB (item), and loaded myDsPersonTemp with a Servicecardperson table whose
    ''' Items column fills the item list. ComboCondition needs at least two items.
    ''' </summary>
    Private Sub ClearText()
        mLoop = False

        ' Selecting index 1 runs ComboCondition_SelectedIndexChanged, which shows the item label
        ' and combo.
        ComboCondition.SelectedIndex = 1
        LbNo.Visible = True
        TxtCardno.Text = myFormParameterStrA
        ComboItem.Visible = True
        ComboItem.Items.Clear()
        For i As Integer = 0 To myDsPersonTemp.Tables("Servicecardperson").Rows.Count - 1
            ComboItem.Items.Add(myDsPersonTemp.Tables("Servicecardperson").Rows(i).Item("Items"))
        Next
        ' Setting Text to a value in the list can change SelectedIndex and run
        ' SetServicecarddetail once before the explicit call below.
        If myFormParameterStrB <> "" Then ComboItem.Text = myFormParameterStrB
        ChkType.Checked = True
        SetServicecarddetail()
        ' The incoming parameters are consumed here, so later dialogs start blank.
        myFormParameterStrA = ""
        myFormParameterStrB = ""

        mLoop = True
    End Sub

    Private Sub ComboItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboItem.SelectedIndexChanged
        SetServicecarddetail()
    End Sub

    ''' <summary>
    ''' Loads the rows for the current card and item into the grid. One copy goes to the grid; a
    ''' second, separate copy replaces the shared myDsPersonTemp, so the caller's item list is no
    ''' longer in it.
    ''' </summary>
    Private Sub SetServicecarddetail()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        mLoop = False
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim oDsDetail As DataSet
            Dim mySql As String = "Select * From Servicecardperson Where Cardno=@Cardno And Items=@Items "
            ' OleDb binds parameters by position, so the two AddWithValue calls below must keep
            ' the order Cardno, Items.
            If myDatabasetype = 0 Then mySql = "Select * From Servicecardperson Where Cardno=? And Items=? "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Cardno", TxtCardno.Text)
            ' Val reads the leading number of the item text. For example, "3" gives 3 and an empty
            ' text gives 0.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Items", Val(ComboItem.Text))
            oDsDetail = New System.Data.DataSet
            myDsPersonTemp = New System.Data.DataSet
            myAdapter.Fill(oDsDetail, "Servicecardperson")
            myAdapter.Fill(myDsPersonTemp, "Servicecardperson")

            GridControlPerson.DataSource = (oDsDetail.Tables("Servicecardperson"))
            myConn.Close()
            mLoop = True
        Catch ex As Exception
            mLoop = True
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the result for the caller. The statement filters on a fixed Cardno literal so the
    ''' fill gives myDsPersonTemp the Servicecardperson column layout for the copied rows.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        mLoop = False
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim mySql As String = "Select * From Servicecardperson Where Cardno='XXXXBLANKXXX'  "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
            End Select
            myDsPersonTemp = New System.Data.DataSet
            myAdapter.Fill(myDsPersonTemp, "Servicecardperson")

            ' StrA tells the caller the chosen condition: 1 for index 0 and 2 for index 1. StrB is
            ' the item text, or 1 when it is blank. For example, index 1 with item "4" gives A=2,
            ' B="4", and index 0 with no item gives A=1, B=1. For any other index, StrA and StrB
            ' keep their current values.
            If ComboCondition.SelectedIndex = 0 Then
                myFormParameterStrA = 1
                If ComboItem.Text = "" Then
                    myFormParameterStrB = 1
                Else
                    myFormParameterStrB = ComboItem.Text
                End If
            ElseIf ComboCondition.SelectedIndex = 1 Then
                myFormParameterStrA = 2
                If ComboItem.Text = "" Then
                    myFormParameterStrB = 1
                Else
                    myFormParameterStrB = ComboItem.Text
                End If
            End If
            If ChkType.Checked = True Then
                myFormParameterStrC = "Y"
            Else
                myFormParameterStrC = "N"
            End If

            ' The loop walks the grid by moving the focus and reading focused-row cells, so it
            ' must start at the first row. Rows with an empty Personcode are skipped.
            GridViewPerson.MoveFirst()
            Dim mRow As DataRow
            For i As Integer = 0 To (GridViewPerson.RowCount - 1)
                If GridViewPerson.GetFocusedRowCellValue("Personcode") <> "" Then
                    mRow = myDsPersonTemp.Tables("Servicecardperson").NewRow
                    mRow("Personcode") = GridViewPerson.GetFocusedRowCellValue("Personcode")
                    mRow("Personname") = GridViewPerson.GetFocusedRowCellValue("Personname")
                    mRow("Labor") = GridViewPerson.GetFocusedRowCellValue("Labor")
                    mRow("Commition") = GridViewPerson.GetFocusedRowCellValue("Commition")
                    myDsPersonTemp.Tables("Servicecardperson").Rows.Add(mRow)
                End If
                GridViewPerson.MoveNext()
            Next
            GridViewPerson.MoveFirst()
            ' The form closes before the connection is released. Callers read the globals after
            ' the dialog returns.
            Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Enter and Down move to the next control by sending Tab, and Up sends Shift+Tab. F9 closes
    ''' the form. Ctrl+L opens the language editor for this form, except when myVersion is "SS".
    ''' </summary>
    Private Sub Frm_personcard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim mForm As Frm_language
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then '---------- Down 
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then '---------- Up
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then 'INSERT
        ElseIf e.KeyCode = Keys.F9 Then 'CANCEL
            Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then '--------ภาษา
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            mForm = New Frm_language
            mForm.Location = New Point(129, 101)
            mForm.ShowDialog()
        End If
    End Sub
    Private Sub Frm_personcard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is already turned into a Tab in KeyDown, so its character is marked handled here.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ComboCondition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboCondition.SelectedIndexChanged
        ' Condition 0 hides the item selector, and condition 1 shows it. BtnOK reads the same
        ' index to choose StrA.
        If ComboCondition.SelectedIndex = 0 Then
            LbNo.Visible = False
            ComboItem.Visible = False
        ElseIf ComboCondition.SelectedIndex = 1 Then
            LbNo.Visible = True
            ComboItem.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' The lookup dialog returns the chosen code in myFormParameterStrA. A blank value means
    ''' nothing was picked, and the focused row is left unchanged.
    ''' </summary>
    Private Sub RpPersoncode_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpPersoncode.ButtonClick
        Dim mForm As New Frm_seekpersoncode
        mForm.Location = New Point(129, 101)
        mForm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then ShowPersoncode(myFormParameterStrA)
    End Sub

    Private Sub GridViewPerson_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewPerson.CellValueChanged
        Dim vValue As String

        ' Only user edits of the Personcode column start a lookup. The writes made by
        ' ShowPersoncode come while mLoop is False, which keeps the handler from running again.
        If mLoop = False Then Exit Sub
        If e.Column.Name = "Personcode" Then
            vValue = e.Value
            ShowPersoncode(vValue)
        End If
    End Sub


    ''' <summary>
    ''' Fills the focused grid row from the first Personcode match and resets Labor and Commition to
    ''' 0. If no row matches, the grid is not changed. mLoop stays False during the cell writes.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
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

        Dim mySql As String = ""
        mLoop = False
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Personcode Where Personcode=@Personcode "
            If myDatabasetype = 0 Then mySql = "Select * From Personcode Where Personcode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                ' The @Personcode name matters only to SqlClient and MySql. OleDb uses the single
                ' positional placeholder.
                mySqldr = .ExecuteReader
            End With

            ' Read moves to the first row. HasRows then decides whether there was any match at
            ' all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridViewPerson.SetFocusedRowCellValue(GridViewPerson.Columns("Personcode"), mySqldr.Item("Personcode"))
                GridViewPerson.SetFocusedRowCellValue(GridViewPerson.Columns("Personname"), mySqldr.Item("Personname"))
                GridViewPerson.SetFocusedRowCellValue(GridViewPerson.Columns("Labor"), 0.0)
                GridViewPerson.SetFocusedRowCellValue(GridViewPerson.Columns("Commition"), 0.0)
            End If
            mySqldr.Close()
            mLoop = True
            myConn.Close()
        Catch ex As Exception
            mLoop = True
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a row, initialized with an empty code and name and zero Labor and Commition. The second
    ''' AddNewRow and the DeleteRow of the focused row run as a pair after the values are set.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAddItem.Click
        GridViewPerson.AddNewRow()
        GridViewPerson.SetFocusedRowCellValue(GridViewPerson.Columns("Personcode"), "")
        GridViewPerson.SetFocusedRowCellValue(GridViewPerson.Columns("Personname"), "")
        GridViewPerson.SetFocusedRowCellValue(GridViewPerson.Columns("Labor"), 0.0)
        GridViewPerson.SetFocusedRowCellValue(GridViewPerson.Columns("Commition"), 0.0)
        GridViewPerson.AddNewRow()
        GridViewPerson.DeleteRow(GridViewPerson.FocusedRowHandle)
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRemoveItem.Click
        ' Removes the row from the grid's bound table only. Nothing is written to the database,
        ' and OK copies only the rows that remain.
        GridViewPerson.DeleteRow(GridViewPerson.FocusedRowHandle)
    End Sub

End Class
