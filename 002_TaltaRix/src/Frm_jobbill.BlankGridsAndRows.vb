' Sets up and drives the job bill form's two editable grids: the item grid (GridView,
' Jobbilldetail) and the payment grid (GridViewPay, Jobbillpay). SetTemp queries each table with a
' Docno='Blank' filter to get a table with the right columns, binds it to its grid, then seeds 8
' item rows and 24 payment rows with default cell values. The add and remove buttons change the
' rows afterwards; item changes are followed by CalTempall, CalculateCost and CalTaxPaytype to
' refresh the totals, and mChkLoop is held False while rows are rewritten. The focus and KeyDown
' handlers make Enter and the arrow keys move between cells and map the function keys to save,
' delete, clear, print, close and mode switching.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds both grids and fills them with default rows. It is all one Try block, so a failure in
    ''' the item half skips the payment grid entirely and only shows the message.
    ''' </summary>
    Private Sub SetTemp()
        Dim myDs As DataSet
        ' myDatabasetype chooses the provider: 0 is OleDb, 1 is SQL Server and 2 is MySQL. Any
        ' other value leaves myConn as it was, and myAdapter is not rebuilt further down.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Try
            With myConn
                ' Only matters when myConn was not replaced above; a freshly created connection is
                ' already closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim cmd As String
            cmd = "Select * From Jobbilldetail Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New System.Data.OleDb.OleDbCommand(cmd, myConn)
                    End With
                Case 1
                    myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New System.Data.SqlClient.SqlCommand(cmd, myConn)
                    End With
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(cmd, myConn)
                    End With
            End Select
            ' A new DataSet on each query keeps the two grids from sharing one table. Fill leaves
            ' myConn open here because it was opened above, so it is closed explicitly afterwards.
            myDs = New DataSet
            myAdapter.Fill(myDs, "Jobbilldetail")
            GridControl.DataSource = myDs.Tables("Jobbilldetail")
            myConn.Close()
            ' AddNewRow moves focus to the new row, so each SetFocusedRowCellValue below writes
            ' into that row. Text columns get "", numeric ones 0 or 0.0, and Item gets the text
            ' "1" to "8".
            For I = 1 To 8
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Item"), CStr(I))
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
                GridView.SetFocusedRowCellValue(GridView.Columns("Stset"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")
            Next
            ' Returns focus from the last seeded row to the first, so editing starts at item 1.
            GridView.MoveFirst()

            cmd = "Select * From Jobbillpay Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New System.Data.OleDb.OleDbCommand(cmd, myConn)
                    End With
                Case 1
                    myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New System.Data.SqlClient.SqlCommand(cmd, myConn)
                    End With
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(cmd, myConn)
                    End With
            End Select
            myDs = New DataSet
            ' The connection was closed above, so Fill opens it for this query and closes it again
            ' when done.
            myAdapter.Fill(myDs, "Jobbillpay")
            GridControlPay.DataSource = myDs.Tables("Jobbillpay")
            myConn.Close()
            ' Seeds 24 payment rows, each with Paytype "1" and Paymoney 0.0.
            For I = 1 To 24
                GridViewPay.AddNewRow()
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Item"), CStr(I))
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paytype"), "1")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Part"), "")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accnumber"), "")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accdays"), "")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paymoney"), 0.0)
            Next
            GridViewPay.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            ' mErrorMsg is put in front of the exception text, and the connection is closed so a
            ' half-finished load does not leave it open.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' KeyPreview is off while a grid has focus, so keys go to the grid's KeyDown handler and not
    ''' to the form first. The LostFocus handlers turn it back on for the rest of the form.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub
    Private Sub GridViewPay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPay.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridViewPay_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPay.LostFocus
        Me.KeyPreview = True
    End Sub
    ''' <summary>
    ''' Enter sends a Tab to move to the next cell but is not marked handled, so the grid still sees
    ''' it. Down and Up are marked handled to stop the grid's own row movement and are turned into
    ''' Tab and Shift+Tab.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        End If
        ' These function keys repeat the form's shortcuts, which the form would not get itself
        ' while KeyPreview is off.
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' In VB "=" binds tighter than And, so this reads as Control And (KeyCode = L), which
        ' means Ctrl+L.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                ' The language dialog gets the calling form's name through myFormParameterStrA. It
                ' is shown modally at a fixed position and disposed once it closes.
                myFormParameterStrA = Me.Name
                Dim myFrm As New Frm_language
                myFrm.Location = New System.Drawing.Point(129, 101)
                myFrm.ShowDialog()
                myFrm.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same key mapping as the item grid, so both grids behave the same way.
    ''' </summary>
    Private Sub GridViewPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewPay.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myFrm As New Frm_language
                myFrm.Location = New System.Drawing.Point(129, 101)
                myFrm.ShowDialog()
                myFrm.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears mChkLoop while rows are being rewritten and sets it back only after the totals are
    ''' recalculated.
    ''' </summary>
    Private Sub BtnAdditem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditem.Click
        mChkLoop = False
        GridView.AddNewRow()
        ' In VB the For upper bound is read once, so RowCount is taken right after the first
        ' AddNewRow; rows added or deleted inside the loop do not change how many passes run.
        For I = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), I)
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
            GridView.SetFocusedRowCellValue(GridView.Columns("Stset"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
        Next
        ' Recalculates the totals and the tax and payment figures after the item rows change.
        CalTempall()
        CalTaxPaytype()
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Deletes only the focused row. If rows remain, all three recalculations run; if the grid is
    ''' now empty, the six total boxes are set to 0 directly.
    ''' </summary>
    Private Sub BtnRemoveitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
        If GridView.RowCount > 0 Then
            CalTempall()
            CalculateCost()
            CalTaxPaytype()
        Else
            TxtReducepercent.Value = 0
            TxtTotalreduce.Value = 0
            TxtTotalamount.Value = 0
            TxtTotalall.Value = 0
            TxtTotaltax.Value = 0
            TxtTotaltrade.Value = 0
        End If
    End Sub
    ''' <summary>
    ''' Follows the same add, reset and delete pattern as the item grid, but sets no Paymoney and
    ''' runs no recalculation.
    ''' </summary>
    Private Sub BtnAdditemPerson_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdditemPerson.Click
        mChkLoop = False
        GridViewPay.AddNewRow()
        For I = 1 To GridViewPay.RowCount
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Item"), I)
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paytype"), "1")
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Part"), "")
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accnumber"), "")
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accdays"), "")
            GridViewPay.AddNewRow()
            GridViewPay.DeleteRow(GridViewPay.FocusedRowHandle)
        Next
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Removes the focused payment row only; no totals are recalculated.
    ''' </summary>
    Private Sub BtnRemoveitemPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitemPerson.Click
        GridViewPay.DeleteRow(GridViewPay.FocusedRowHandle)
    End Sub
    ''' <summary>
    ''' Puts the form title into Add mode via SetMode on mFormtext and sets mChkrundoc to "Y" before
    ''' Rundoc runs.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub

End Class
