' Handles the receipt form's buttons for the item grid and the payment grid, builds the next
' document number, and loads an existing receipt. Adding or removing rows rewrites the grid and
' then recomputes totals through CalculateCost, Caldataitem and CalTax, in that order. While rows
' are added, mChkLoop is False, and it is set back to True afterwards. Rundoc reads the Docno
' table through a provider chosen by myDatabasetype. Leaving TxtDocno, or choosing a receipt in
' the seek dialog, passes a document number to ShowRecv.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each pass writes item number i as a string to the focused row. Stitem, Stcut and the money
    ''' columns get numeric zeros, and the text columns get empty strings. The following AddNewRow
    ''' posts that row, and DeleteRow then drops the extra new row.
    ''' </summary>
    Private Sub BtnAdditem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditem.Click
        ' There is no Try here, so an exception before the end leaves mChkLoop False.
        mChkLoop = False
        GridView.AddNewRow()
        Dim i As Integer
        For i = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), CStr(i))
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
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
        Next
        ' Totals are rebuilt only after every row has its defaults.
        CalculateCost()
        Caldataitem()
        CalTax()
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitem.Click
        ' The item number is read before the row is deleted, because it is needed to find the
        ' linked reference rows.
        Dim mItem As Integer = GridView.GetFocusedRowCellValue("Item")
        If dsRecvrefer.Tables("Recvrefer").Rows.Count > 0 Then
            Dim drbegin As DataRow
            For i As Integer = 0 To dsRecvrefer.Tables("Recvrefer").Rows.Count - 1
                ' Linked Recvrefer rows are not deleted; their Recvitem is set to 9999. For
                ' example, removing item 3 changes every row with Recvitem 3, including
                ' duplicates, to 9999.
                If mItem = dsRecvrefer.Tables("Recvrefer").Rows(i)("Recvitem") Then
                    drbegin = dsRecvrefer.Tables("Recvrefer").Rows(i)
                    drbegin.BeginEdit()
                    drbegin("Recvitem") = 9999
                    drbegin.EndEdit()
                End If
            Next
        End If

        GridView.DeleteRow(GridView.FocusedRowHandle)
        ' If rows remain, totals are recomputed. If the grid is now empty, the six summary boxes
        ' are zeroed directly instead.
        If GridView.RowCount > 0 Then
            CalculateCost()
            Caldataitem()
            CalTax()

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
    ''' Uses the same add pattern as the item grid. New payment rows default to Paytype "1" and a
    ''' Paymoney of zero.
    ''' </summary>
    Private Sub BtnAdditem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditem2.Click
        mChkLoop = False
        GridViewRecvpay.AddNewRow()
        Dim i As Integer
        For i = 1 To GridViewRecvpay.RowCount
            GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Item"), CStr(i))
            GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Paytype"), "1")
            GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Part"), "")
            GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Accnumber"), "")
            GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Accdays"), "")
            GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Bookbankcode"), "")
            GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Bookpartcode"), "")
            GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Paymoney"), 0)
            GridViewRecvpay.AddNewRow()
            GridViewRecvpay.DeleteRow(GridViewRecvpay.FocusedRowHandle)
        Next
        CalculateCost()
        Caldataitem()
        CalTax()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Unlike item removal, this recalculates even when the payment grid becomes empty.
    ''' </summary>
    Private Sub BtnRemoveitem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitem2.Click
        GridViewRecvpay.DeleteRow(GridViewRecvpay.FocusedRowHandle)
        CalculateCost()
        Caldataitem()
        CalTax()
    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' Switches the caption to Add mode and sets mChkrundoc to "Y" before the number is
        ' generated.
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub
    Private Sub Rundoc()
        ' A myDatabasetype of 0 selects OleDb, 1 selects SqlClient and 2 selects MySQL. Any other
        ' value keeps whatever myConn and myCmd already hold.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim myDataset As DataSet
        Dim mySqlstr As String = ""
        Dim myOleDbDr As OleDb.OleDbDataReader
        Dim mySqlDr2 As MySqlDataReader
        Dim myerr As Exception
        Try
            With myConn
                ' The connection is closed first so its ConnectionString can be replaced.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySqlstr = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first Docno row is used.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' The number is the Recvdocref prefix followed by RunDigit of Recvdocrun plus one.
                ' For example, a run value of 41 appends RunDigit(42). Docno itself is only read
                ' here.
                TxtDocno.Text = mySqldr("Recvdocref") & RunDigit(mySqldr("Recvdocrun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()

        Catch myerr
            MessageBox.Show(mErrorMsg & myerr.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' Leaving an empty box triggers no lookup.
        If TxtDocno.Text.Length > 0 Then ShowRecv(TxtDocno.Text)
    End Sub

    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        ' The dialog is modal, so its result in myFormParameterStrA is read only after it closes.
        Dim myFormSeek As New Frm_seekrecv
        myFormSeek.Location = New Point(129, 101)
        myFormSeek.ShowDialog(Me)
        ' A blank or all-space result skips loading, but a non-blank value is passed to ShowRecv
        ' untrimmed.
        If Trim(myFormParameterStrA).Length > 0 Then ShowRecv(myFormParameterStrA)
    End Sub

End Class
