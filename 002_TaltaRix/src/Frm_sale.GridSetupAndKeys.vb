' Sets up the sale form's two editable grids, one for sale lines and one for payments, and handles
' keys typed inside them. SetTemp binds each grid to an empty result from its table through the
' shared myModule.myConn and myModule.myAdapter, which are rebuilt for database type 0 (OleDb), 1
' (SQL Server) or 2 (MySQL), and then seeds blank numbered rows. The add and remove buttons change
' rows one at a time, and removal recomputes totals through CalculateCost and CalTax. Bulk row
' edits set mChkLoop to False and set it back to True when they finish. While a grid has focus,
' KeyPreview is off and the grid's own KeyDown handler takes the shortcut keys.
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting.Control
Imports DevExpress.XtraEditors.Repository

Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Dialogs
Imports Stimulsoft.Report.Engine
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevComponents.DotNetBar

Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The filter Docno='Blank' returns a table with the Saledetail columns. Any stored rows with
    ''' that Docno would also be loaded ahead of the ten seeded rows.
    ''' </summary>
    Private Sub SetTemp()

        '----------------------------------------------------------------------------------------------------
        '1  Head
        '----------------------------------------------------------------------------------------------------
        mChkLoop = False
        Dim myDs As DataSet
        ' Any database type other than 0, 1 or 2 leaves myConn as it was, and the adapter Select
        ' further down is skipped in the same way.
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDbConnection
            Case 1
                myModule.myConn = New SqlConnection
            Case 2
                myModule.myConn = New MySqlConnection
        End Select
        Dim mysqlselect As String
        Dim i As Integer
        mysqlselect = ""

        '---------------------------------------------------------------------------------------------------
        '2 GridControl
        '----------------------------------------------------------------------------------------------------
        mysqlselect = "Select * From Saledetail " & _
        "Where Docno='Blank'"
        Try

            ' ADO.NET does not allow ConnectionString to change while the connection is open, so
            ' any open connection is closed first.
            With myModule.myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            ' The adapter and command must come from the same provider as myConn, so the choice
            ' follows the same database type switch.
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myAdapter = New OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDbCommand(mysqlselect, myModule.myConn)
                Case 1
                    myModule.myAdapter = New SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlCommand(mysqlselect, myModule.myConn)
                Case 2
                    myModule.myAdapter = New MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySqlCommand(mysqlselect, myModule.myConn)
            End Select
            myDs = New DataSet
            ' Fill leaves an already open connection open, which is why the code closes it right
            ' after.
            myModule.myAdapter.Fill(myDs, "Saledetail")
            ' The grid binds to the DataTable itself, so rows added through GridView go into this
            ' table.
            Me.GridControl.DataSource = myDs.Tables("Saledetail")
            myModule.myConn.Close()

            ' Ten blank lines are seeded. AddNewRow focuses the new row, so every
            ' SetFocusedRowCellValue writes into it. Item gets "1" to "10" as text, numeric
            ' columns get 0 and text columns get "".
            For i = 1 To 10
                Me.GridView.AddNewRow()
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Item"), CStr(i))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stcode"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stdes"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stitem"), 0)
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stcount"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Locationmain"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stcut"), 0)
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Cuttype"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Costtype"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Layer"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Box"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Channel"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("SNtype"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("SN"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Quan"), 0.0)
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Cutquan"), 0.0)

                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Cost"), 0.0)
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Price"), 0.0)

                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Sumcost"), 0.0)
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Sumprice"), 0.0)
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Reduceitempercent"), 0.0)
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Reduceitem"), 0.0)
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Amount"), 0.0)
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Sttype"), "")
            Next
            ' Puts focus back on the first line once seeding ends on the tenth.
            Me.GridView.MoveFirst()
            '----------------------------------------------------------------------------------------------------
            '1  Gride control Pay
            '----------------------------------------------------------------------------------------------------
            mysqlselect = "Select * From Salepay " & _
            "Where Docno='Blank'"
            ' The connection is opened, closed and then opened again with myStrConn, so it is open
            ' when the adapter is built.
            If myModule.myConn.State = ConnectionState.Open Then
                myModule.myConn.Close()
            End If
            myModule.myConn.Open()
            With myModule.myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myAdapter = New OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDbCommand(mysqlselect, myModule.myConn)
                Case 1
                    myModule.myAdapter = New SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlCommand(mysqlselect, myModule.myConn)
                Case 2
                    myModule.myAdapter = New MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySqlCommand(mysqlselect, myModule.myConn)
            End Select
            myDs = New DataSet
            myModule.myAdapter.Fill(myDs, "Salepay")
            Me.GridControlSalepay.DataSource = myDs.Tables("Salepay")
            myModule.myConn.Close()

            ' Twenty-four payment rows are seeded, each with Paytype "1" and Paymoney 0.
            For i = 1 To 24
                Me.GridViewSalepay.AddNewRow()
                Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Item"), CStr(i))
                Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Paytype"), "1")
                Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Part"), "")
                Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Accnumber"), "")
                Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Accdays"), "")
                Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Paymoney"), 0.0)
            Next
            Me.GridViewSalepay.MoveFirst()
            ' ADO.NET lets Close run again on a closed connection, so the Close calls here and in
            ' Finally do no harm.
            myModule.myConn.Close()
        Catch ex As Exception
            ' An error leaves the grids as far as they were filled. Only a warning with mErrorMsg
            ' in front is shown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
            myModule.myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Turning KeyPreview off stops the form from seeing keys before the grid does. LostFocus turns
    ''' it back on.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridView.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub

    Private Sub GridViewSalepay_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewSalepay.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewSalepay_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewSalepay.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Return sends Tab but leaves the key unhandled. Down and Up are marked handled, so the grid
    ''' does not change rows, and they send Tab or Shift+Tab to move one cell forward or back.
    ''' SendWait blocks until the sent key has been processed.
    ''' </summary>
    Private Sub GridView_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Return Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 saves, F3 deletes, F4 clears, F5 and F6 call PrintData with "P" and "D", F9
            ' closes the form and F12 replaces the caption with what SwitchMode returns.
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
            ' When the version is "SS" Ctrl+L does nothing. Otherwise the form's name goes to
            ' Frm_language through myFormParameterStrA, and that form opens modally at a fixed
            ' spot.
            If myModule.myVersion = "SS" Then
            Else
                myModule.myFormParameterStrA = Me.Name
                Dim frmA As New Frm_language
                frmA.Location = New Point(129, 101)
                frmA.ShowDialog()
            End If

        End If

    End Sub
    ''' <summary>
    ''' This is the same key map as GridView_KeyDown, so a change to one should be copied to the
    ''' other.
    ''' </summary>
    Private Sub GridViewSalepay_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles GridViewSalepay.KeyDown
        If e.KeyCode = Keys.Return Then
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
            If myModule.myVersion = "SS" Then
            Else
                myModule.myFormParameterStrA = Me.Name
                Dim frmA As New Frm_language
                frmA.Location = New Point(129, 101)
                frmA.ShowDialog()
            End If

        End If

    End Sub
    ''' <summary>
    ''' VB reads the For bound RowCount once, when the loop starts. Each pass writes the defaults
    ''' and the counter as Item to whichever row has focus, then adds a row and deletes the focused
    ''' one. The columns set here differ from SetTemp: Stset and Stsetnumber instead of Layer, Box,
    ''' Channel and Sttype.
    ''' </summary>
    Private Sub BtnAdditem_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdditem.Click
        Dim i As Integer
        mChkLoop = False
        Me.GridView.AddNewRow()
        For i = 1 To Me.GridView.RowCount
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Item"), CStr(i))

            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stcode"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stdes"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stitem"), 0)
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stcount"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Locationmain"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stcut"), 0)
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Cuttype"), "")

            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Costtype"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stset"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stsetnumber"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("SNtype"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("SN"), "")

            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Quan"), 0.0)
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Cutquan"), 0.0)
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Cost"), 0.0)
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Price"), 0.0)

            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Sumcost"), 0.0)
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Sumprice"), 0.0)
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Reduceitempercent"), 0.0)
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Reduceitem"), 0.0)
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Amount"), 0.0)
            Me.GridView.AddNewRow()
            Me.GridView.DeleteRow(Me.GridView.FocusedRowHandle)
        Next
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Deletes the focused line. If lines remain, totals come from CalculateCost and CalTax. If the
    ''' grid is now empty, the discount, totals and tax fields are set to 0 directly.
    ''' </summary>
    Private Sub BtnRemoveitem_Click(sender As System.Object, e As System.EventArgs) Handles BtnRemoveitem.Click

        mChkLoop = False
        Me.GridView.DeleteRow(Me.GridView.FocusedRowHandle)
        If Me.GridView.RowCount > 0 Then
            CalculateCost()
            CalTax()
        Else
            TxtReducepercent.Value = 0
            TxtTotalreduce.Value = 0
            TxtTotalamount.Value = 0
            TxtTotalall.Value = 0
            TxtTotaltax.Value = 0
            TxtTotaltrade.Value = 0
        End If
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' This follows BtnAdditem_Click for the payment grid. It also clears Bookbankcode and
    ''' Bookpartcode, and Paymoney gets the integer 0, where SetTemp used 0.0.
    ''' </summary>
    Private Sub BtnAdditemPay_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdditemPay.Click

        Dim i As Integer
        mChkLoop = False
        Me.GridViewSalepay.AddNewRow()
        For i = 1 To Me.GridViewSalepay.RowCount
            Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Item"), CStr(i))
            Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Paytype"), "1")
            Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Part"), "")
            Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Accnumber"), "")
            Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Accdays"), "")
            Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Bookbankcode"), "")
            Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Bookpartcode"), "")
            Me.GridViewSalepay.SetFocusedRowCellValue(Me.GridViewSalepay.Columns("Paymoney"), 0)

            Me.GridViewSalepay.AddNewRow()
            Me.GridViewSalepay.DeleteRow(Me.GridViewSalepay.FocusedRowHandle)
        Next

        mChkLoop = True

    End Sub

    ''' <summary>
    ''' Unlike BtnRemoveitem_Click, this always runs CalculateCost and CalTax, even when no payment
    ''' rows remain.
    ''' </summary>
    Private Sub BtnRemoveitemPay_Click(sender As System.Object, e As System.EventArgs) Handles BtnRemoveitemPay.Click
        mChkLoop = False

        Me.GridViewSalepay.DeleteRow(Me.GridViewSalepay.FocusedRowHandle)
        CalculateCost()
        CalTax()

        mChkLoop = True
    End Sub

    ''' <summary>
    ''' mChkrundoc is set to "Y" before Rundoc runs, so Rundoc sees the flag on this call.
    ''' </summary>
    Private Sub BtnAutorun_Click(sender As System.Object, e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Rundoc()
    End Sub

End Class
