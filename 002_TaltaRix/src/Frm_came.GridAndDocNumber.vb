' Sets up the document entry grid of Frm_came and its keyboard handling, and fetches or loads
' document numbers. SetTemp opens a connection of the kind chosen by myDatabasetype, binds the
' grid to Camedetail's columns and adds numbered blank rows. The add and remove buttons then grow
' or shrink those rows, and removing a row re-runs the cost and tax totals. Rundoc builds the next
' document number from the Docno table, while leaving TxtDocno or picking a document on the seek
' form loads an existing one through ShowCame. The shared myConn, myAdapter, myCmd and mySqldr
' fields are replaced on each query, and mChkLoop is cleared while rows are written in bulk.
#Region "Temporary"

Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the grid to the Camedetail rows whose Docno is the literal 'Blank', which gives it the
    ''' table's columns, then appends blank lines numbered from 1.
    ''' </summary>
    Private Sub SetTemp()
        ' mChkLoop stays False until the Finally block sets it back, so it is restored even when
        ' the query fails.
        mChkLoop = False

        Dim DtSet As DataSet
        Dim I As Integer
        Dim sSql As String
        ' 0 selects OleDb, 1 the SQL Server client and 2 MySQL; any other value leaves myConn as
        ' it already was.
        Select Case myDatabasetype
            Case 0 'Bdoe
                myConn = New OleDb.OleDbConnection

            Case 1 'SQL
                myConn = New SqlClient.SqlConnection

            Case 2 'My
                myConn = New MySql.Data.MySqlClient.MySqlConnection

        End Select
        sSql = ""
        sSql = "Select * From Camedetail Where Docno='Blank'"
        Try
            With myConn
                ' Closing first lets ConnectionString be reassigned, which an open connection does
                ' not allow.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0 'Bdoe
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(sSql, myConn)

                Case 1 'SQL
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(sSql, myConn)

                Case 2 'My
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(sSql, myConn)

            End Select
            DtSet = New DataSet
            myAdapter.Fill(DtSet, "Camedetail")
            GridControl.DataSource = DtSet.Tables("Camedetail")

            ' The connection can be closed here because the rows added below only go into the
            ' bound DataTable and nothing is written back.
            myConn.Close()

            For I = 1 To 15 - 1
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Item"), CStr(I))
                GridView.SetFocusedRowCellValue(GridView.Columns("JobNo"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                ' Numeric columns start at 0 or 0.0 and text columns at "", and every added row
                ' starts with Camestatus "1".
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Camestatus"), "1")
            Next

            ' Returns focus to the top row, since the loop leaves it on the last row added.
            GridView.MoveFirst()

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' KeyPreview is off while the grid has focus, so the grid's own KeyDown handler sees the keys
    ''' rather than the form. It is switched back on when focus leaves.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Enter and Down both act as Tab, and Up acts as Shift+Tab, so the arrows move between cells.
    ''' Handled is set only for the arrows, which suppresses the grid's own row move. F2 saves, F3
    ''' deletes, F4 clears, F5 and F6 print with "P" and "D", F9 closes and F12 switches the mode.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If Not myVersion = "SS" Then
                ' The form name reaches Frm_language through the shared myFormParameterStrA field.
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds one row. Then, for each pass up to RowCount, it writes the defaults into the focused
    ''' row with Item set to the pass number, adds another row and deletes the focused one.
    ''' </summary>
    Private Sub BtnAdditem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditem.Click
        mChkLoop = False
        Dim I As Integer

        GridView.AddNewRow()
        ' RowCount is read once, when the loop starts, so rows added inside the loop do not extend
        ' it.
        For I = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), CStr(I))
            GridView.SetFocusedRowCellValue(GridView.Columns("JobNo"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Camestatus"), "1")
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
        Next

        mChkLoop = True
    End Sub

    Private Sub BtnRemoveitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitem.Click
        ' After the focused row is deleted, the totals are recomputed from the rows that remain.
        ' With no rows left, the total cost is set straight to zero instead.
        GridView.DeleteRow(GridView.FocusedRowHandle)
        If GridView.RowCount > 0 Then
            CalculateCost()
            CalTax()
        Else
            TxtTotalcost.Value = 0.0
        End If
    End Sub

    ''' <summary>
    ''' Marks the form as adding a new document, sets mChkrundoc to "Y" and fills TxtDocno with the
    ''' next number.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub

    ''' <summary>
    ''' Reads the Docno table through the shared myCmd and mySqldr and uses only its first row.
    ''' </summary>
    Private Sub Rundoc()
        Select Case myDatabasetype
            Case 0 'Bdoe
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1 'SQL
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 'My
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

        End Select

        Dim DtSet As DataSet
        Dim sSql As String = ""
        Dim mySqldr1 As OleDb.OleDbDataReader
        Dim mySqldr2 As SqlClient.SqlDataReader
        Dim mySqldr3 As MySql.Data.MySqlClient.MySqlDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sSql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The number is the Camedocref prefix followed by RunDigit of the stored counter
                ' plus one, so a counter of 41 passes 42 to RunDigit. The counter is only read
                ' here, not written back.
                TxtDocno.Text = mySqldr.Item("Camedocref") & RunDigit(mySqldr.Item("Camedocrun") + 1)
                myConn.Close()
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Leaving TxtDocno with any text in it loads that document through ShowCame.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            ShowCame(TxtDocno.Text)
        End If
    End Sub

    ''' <summary>
    ''' The seek form is modal, so myFormParameterStrA is read only after it closes. A blank or
    ''' whitespace-only value loads nothing.
    ''' </summary>
    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim f As New Frm_seekcame
        f.Location = New Point(129, 101)
        f.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowCame(myFormParameterStrA)
        End If
    End Sub

End Class
#End Region
