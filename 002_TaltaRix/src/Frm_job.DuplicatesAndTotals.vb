' Checks the job grid for duplicate entries and recomputes the row amounts and the bill totals.
' CheckDup and CheckDupSN look for a repeat of the focused row's key values, or of a serial
' number, and warn the user. CalTempall fills the derived cost and amount cells of the focused
' row. CalTaxPaytype sums the amounts into the total boxes and splits them into discount, tax and
' net. The shared flag mChkLoop is cleared while code writes cells or checks serials, and CheckDup
' does nothing while it is False. The tax-type, discount, tax-rate and reduction handlers all
' route to CalTaxPaytype, so the totals follow each edit.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Security.AccessControl
Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    Private Sub CheckDup()
        ' While CalTempall or CheckDupSN holds mChkLoop False, a call made here returns at once
        ' without checking.
        If mChkLoop = False Then Exit Sub
        Dim CurrentRow As Integer = GridView.FocusedRowHandle
        Dim Rc As Integer = GridView.RowCount
        ' The columns and values are paired by position, so ColumnArr(i) is matched with
        ' ValueArr(i) and both arrays must keep the same order.
        Dim ColumnArr() As DevExpress.XtraGrid.Columns.GridColumn = {Locationmain, Layer, Box, Channel, SN}
        Dim vLocation As String = GridView.GetFocusedRowCellValue("Locationmain")
        Dim vLayer As String = GridView.GetFocusedRowCellValue("Layer")
        Dim vBox As String = GridView.GetFocusedRowCellValue("Box")
        Dim vChannel As String = GridView.GetFocusedRowCellValue("Channel")
        Dim vSN As String = GridView.GetFocusedRowCellValue("SN")

        Dim ValueArr() As Object = {vLocation, vLayer, vBox, vChannel, vSN}
        ' The search starts at row 0. A result of 0 or above counts as a match, and a negative
        ' result means none was found.
        Dim Indx As Integer = LocateRowByMultipleValues(GridView, ColumnArr, ValueArr, 0)
        Dim out_Indx As String
        Dim Cur_Indx As String

        If Indx < 0 Then
            out_Indx = "Not Found"
            Cur_Indx = CurrentRow
        Else
            out_Indx = Indx
            Cur_Indx = CurrentRow
        End If
        ' On a match the focused row keeps its place but loses its Locationmain and SN, so the
        ' user must enter them again. Its other cells stay as typed.
        If out_Indx <> "Not Found" Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GridView.FocusedRowHandle = CurrentRow
            GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
        End If
        ' Whatever the result, key preview is turned off and the flag is left True.
        Me.KeyPreview = False
        mChkLoop = True
    End Sub
    Private Function CheckDupSN() As Boolean
        ' An empty grid never counts as holding a duplicate.
        If GridView.RowCount = 0 Then Return False
        Dim Rc As Integer
        ' The flag is cleared during the search and set back to True on both outcomes, so CheckDup
        ' is inert while this runs.
        mChkLoop = False
        Dim CurrentRowSN As Integer = GridView.FocusedRowHandle
        Rc = GridView.RowCount
        Dim ColumnArrSN() As DevExpress.XtraGrid.Columns.GridColumn = {SN}
        Dim vSN As String = GridView.GetFocusedRowCellValue("SN")
        Dim ValueArrSN() As Object = {vSN}
        ' Only the SN column is passed, so two rows with the same serial count as duplicates
        ' whatever their other cells hold. True goes back to the caller after the warning.
        If LocateDupData(GridView, ColumnArrSN) = True Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mChkLoop = True
            Return True
        Else
            mChkLoop = True
            Return False
        End If
    End Function
    Private Sub ComboTaxtype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTaxtype.SelectedIndexChanged
        ' The tax type changes how the totals split, so all bill totals are recomputed at once.
        CalTaxPaytype()
    End Sub
    Private Sub TxtReducepercent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtReducepercent.Leave
        ' As in CalTaxPaytype, the discount is recomputed only when a percentage is set, so
        ' leaving the percent box at 0 keeps a typed discount.
        If TxtReducepercent.Value > 0 Then
            TxtTotalreduce.Value = TxtTotalamount.Value * TxtReducepercent.Value / 100
        End If
        CalTaxPaytype()
    End Sub

    Private Sub TxtTaxrate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxrate.Leave
        CalTaxPaytype()
    End Sub

    Private Sub TxtTotalreduce_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        CalTaxPaytype()
    End Sub
    Private Sub CalTempall()
        Try
            Dim CalTemp, CalCost, CalSTPer, tPrice, tReducePrice, tAmount As Decimal
            ' Cell values are converted to Decimal as they are read. A blank or non-numeric cell
            ' raises an exception that lands in the Catch below.
            Dim tQuan As Decimal = GridView.GetFocusedRowCellValue("Quan")
            CalCost = GridView.GetFocusedRowCellValue("Cost")
            CalSTPer = GridView.GetFocusedRowCellValue("Stcut")
            tPrice = GridView.GetFocusedRowCellValue("Price")
            ' Cutquan is Quan times Stcut and Sumcost is Quan times Cost. For example, Quan 3 with
            ' Cost 20 gives Sumcost 60.
            CalTemp = tQuan * CalSTPer
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CalTemp)
            CalTemp = tQuan * CalCost
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), CalTemp)

            ' The flag is held False only around the Amount write and is set True right after it.
            mChkLoop = False
            tReducePrice = GridView.GetFocusedRowCellValue("Reduceitem")
            ' Amount is Quan times Price less the row's Reduceitem. For example, Quan 3, Price 50
            ' and Reduceitem 10 give 150 − 10 = 140.
            CalTemp = tQuan * tPrice
            tAmount = CalTemp - tReducePrice
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), tAmount)
            mChkLoop = True

            ' Both grids' footer summaries are refreshed so that the summary values CalTaxPaytype
            ' reads include the new row amounts.
            GridViewPerson.UpdateTotalSummary()
            GridView.UpdateTotalSummary()

        Catch ex As Exception
            ' The flag is restored here too, so a failed calculation does not leave CheckDup
            ' switched off. The shared connection is also closed.
            mChkLoop = True
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myModule.myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the bill totals for the selected payment type. The first character of the
    ''' tax-type text picks the mode: "1" means tax is included, "2" means it is added, and "3"
    ''' means exempt. Any other pay-type index leaves the totals unchanged. An error is shown, and
    ''' the focus is then not restored.
    ''' </summary>
    Private Sub CalTaxPaytype()
        Try
            ' The focused row is saved because the summing loops below move the focus through
            ' every row. It is put back at the end.
            Dim tempRow As Integer = GridView.FocusedRowHandle


            ' Footers are refreshed first so the Amount summary read under pay-type index 2 is
            ' current.
            GridView.UpdateTotalSummary()

            GridViewPerson.UpdateTotalSummary()
            Dim cntAmount As Decimal = 0
            Dim Sumcost As Decimal = Me.Sumcost.SummaryItem.SummaryValue
            Dim tReduceItem As Decimal = Me.Reduceitem.SummaryItem.SummaryValue


            If ComboPaytype.SelectedIndex = 0 Then
                GridView.MoveFirst()
                ' Each value is read from the focused row, so the rows are walked by moving the
                ' focus. The loop runs RowCount times and adds Amount only for rows whose Sttype
                ' is "1".
                For i As Integer = 0 To GridView.RowCount - 1
                    If GridView.GetFocusedRowCellValue("Sttype") = "1" Then
                        cntAmount += GridView.GetFocusedRowCellValue("Amount")
                    End If
                    GridView.MoveNext()
                Next
                GridView.MoveFirst()

                TxtTotalamount.Value = cntAmount

                ' Percentage discount: a Totalamount of 2000 at 5 percent gives a Totalreduce of
                ' 100.
                If TxtReducepercent.Value > 0 Then
                    TxtTotalreduce.Value = TxtTotalamount.Value * TxtReducepercent.Value / 100
                End If

                ' Included tax is taken out of the gross. For example, a Totalall of 1070 at rate
                ' 7 gives tax of 1070 × 7 / 107 = 70 and a Totaltrade of 1000.
                If Mid(ComboTaxtype.Text, 1, 1) = "1" Then
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = TxtTotalall.Value * TxtTaxrate.Value / (100 + TxtTaxrate.Value)
                    TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
                End If
                ' Added tax goes on top of the net. For example, a Totaltrade of 1000 at rate 7
                ' gives tax of 70 and a Totalall of 1070.
                If Mid(ComboTaxtype.Text, 1, 1) = "2" Then
                    TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = TxtTotaltrade.Value * TxtTaxrate.Value / 100
                    TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
                End If
                ' Exempt: tax is zero, and Totalall and Totaltrade both equal the amount less the
                ' discount.
                If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                    TxtTotaltax.Value = 0
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltrade.Value = TxtTotalall.Value
                End If
            End If

            ' Same steps as index 0, but only rows whose Sttype is "2" are summed.
            If ComboPaytype.SelectedIndex = 1 Then
                GridView.MoveFirst()
                For i As Integer = 0 To GridView.RowCount - 1
                    If GridView.GetFocusedRowCellValue("Sttype") = "2" Then
                        cntAmount += GridView.GetFocusedRowCellValue("Amount")
                    End If
                    GridView.MoveNext()
                Next
                GridView.MoveFirst()

                TxtTotalamount.Value = cntAmount

                If TxtReducepercent.Value > 0 Then
                    TxtTotalreduce.Value = TxtTotalamount.Value * TxtReducepercent.Value / 100
                End If

                If Mid(ComboTaxtype.Text, 1, 1) = "1" Then
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = TxtTotalall.Value * TxtTaxrate.Value / (100 + TxtTaxrate.Value)
                    TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
                End If
                If Mid(ComboTaxtype.Text, 1, 1) = "2" Then
                    TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = TxtTotaltrade.Value * TxtTaxrate.Value / 100
                    TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
                End If
                If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                    TxtTotaltax.Value = 0
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltrade.Value = TxtTotalall.Value

                End If
            End If

            If Me.ComboPaytype.SelectedIndex = 2 Then
                ' Index 2 takes the Amount footer summary, so every row counts regardless of its
                ' Sttype.
                TxtTotalamount.Value = Amount.SummaryItem.SummaryValue
                If TxtReducepercent.Value > 0 Then
                    TxtTotalreduce.Value = TxtTotalamount.Value * TxtReducepercent.Value / 100
                End If
                If Mid(ComboTaxtype.Text, 1, 1) = "1" Then
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = TxtTotalall.Value * TxtTaxrate.Value / (100 + TxtTaxrate.Value)
                    TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
                End If
                If Mid(ComboTaxtype.Text, 1, 1) = "2" Then
                    TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = TxtTotaltrade.Value * TxtTaxrate.Value / 100
                    TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
                End If
                If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                    TxtTotaltax.Value = 0
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltrade.Value = TxtTotalall.Value
                End If
            End If

            If Me.ComboPaytype.SelectedIndex = 3 Then
                ' Index 3 sets the gross to zero before running the same discount and tax steps.
                TxtTotalamount.Value = 0
                If TxtReducepercent.Value > 0 Then
                    TxtTotalreduce.Value = TxtTotalamount.Value * TxtReducepercent.Value / 100
                End If
                If Mid(ComboTaxtype.Text, 1, 1) = "1" Then
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = TxtTotalall.Value * TxtTaxrate.Value / (100 + TxtTaxrate.Value)
                    TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
                End If
                If Mid(ComboTaxtype.Text, 1, 1) = "2" Then
                    TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = TxtTotaltrade.Value * TxtTaxrate.Value / 100
                    TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
                End If
                If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                    TxtTotaltax.Value = 0
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltrade.Value = TxtTotalall.Value
                End If
            End If
            ' Focus goes back to the row saved at the start, replacing the first-row focus left by
            ' the loops.
            GridView.FocusedRowHandle = tempRow
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
