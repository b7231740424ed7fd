' Calculates the job bill's line figures and document totals on the DevExpress grids.
' CalculateCost reads a unit cost from the database for the focused row, and CalTempall derives
' that row's subtotals from values already in its cells. CalTaxPaytype sums the rows according to
' the payment type, applies the discount percent, splits the result into net, tax and gross by tax
' type, and fills the focused payment row. All of these work on whichever row has focus. The
' shared flag mChkLoop is set False while some cells are written and set True again afterwards.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms

Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Recomputes the focused row from its own cells, with no database access: Cutquan = Quan ×
    ''' Stcut, Sumcost = Quan × Cost, and Amount = Quan × Price − Reduceitem. It then refreshes the
    ''' footer summaries, so it uses whatever Cost the row already holds, such as the value written
    ''' by CalculateCost.
    ''' </summary>
    Private Sub CalTempall()
        Try
            Dim Cnt As Decimal      '件數

            Dim Qty As Decimal
            Dim yCt As Decimal      '標準工時
            Dim Xct As Decimal      '折扣工時
            Dim Sumct As Decimal    '工時小計
            Dim Price As Decimal    '工時單價
            Dim Sumpri As Decimal   '工時小計
            Dim Amount As Decimal   '金額

            Qty = GridView.GetFocusedRowCellValue("Quan")     '數量
            yCt = GridView.GetFocusedRowCellValue("Cost")     '成本
            Xct = GridView.GetFocusedRowCellValue("Stcut")    '折扣工時
            Price = GridView.GetFocusedRowCellValue("Price")  '售價單價

            '計算工時數
            Cnt = Qty * Xct
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), Cnt)

            '**工時成本小計
            Sumct = Qty * yCt
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), Sumct)

            '***************計算金額***************************************************
            mChkLoop = False
            ' mChkLoop stays False only while Amount is written. Example: Quan 3, Price 100 and
            ' Reduceitem 50 give Sumpri 300 and Amount 250.
            Dim intReduceitem As Decimal = GridView.GetFocusedRowCellValue("Reduceitem")
            Sumpri = Qty * Price
            Amount = Sumpri - intReduceitem
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), Amount)

            mChkLoop = True
            GridView.UpdateTotalSummary()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the document totals (amount, reduce, net, tax, gross) from the grid, following the
    ''' payment type index and the first character of the tax type text. It then writes a default
    ''' line into the focused row of the payment grid.
    ''' </summary>
    Private Sub CalTaxPaytype()
        Try
            Dim totalAmount As Decimal
            Dim Outar As Integer
            Dim i As Integer
            Dim Sum1 As Decimal
            Dim Sum2 As Decimal
            Dim iAmount As Decimal
            Dim iReduceitem As Decimal

            ' The summing loops move the grid focus row by row, so the caller's focused row is
            ' saved here and restored once the totals are set.
            Dim intSelect As Integer = GridView.FocusedRowHandle
            GridView.UpdateTotalSummary()
            Sum1 = Sumcost.SummaryItem.SummaryValue
            Sum2 = Reduceitem.SummaryItem.SummaryValue

            ' Index 0 adds up Amount only for rows whose Sttype is "1", and index 1 does the same
            ' for Sttype "2". totalAmount starts at zero, and each pass visits RowCount rows by
            ' moving focus from the first row.
            If ComboPaytype.SelectedIndex = 0 Then
                GridView.MoveFirst()
                For i = 0 To GridView.RowCount - 1
                    If GridView.GetFocusedRowCellValue("Sttype") = "1" Then
                        totalAmount = totalAmount + GridView.GetFocusedRowCellValue("Amount")
                    End If
                    GridView.MoveNext()
                Next
                GridView.MoveFirst()

                TxtTotalamount.Value = totalAmount
                ' The discount is recomputed only when the percent is positive. At zero,
                ' TxtTotalreduce keeps whatever value it already holds, and that value is still
                ' subtracted below. Example: amount 2000 at 5 gives reduce 100.
                If TxtReducepercent.Value > 0 Then
                    TxtTotalreduce.Value = (TxtTotalamount.Value * TxtReducepercent.Value) / 100 'reduceamount
                End If

                ' Tax type "1" treats the amount as tax-inclusive and extracts the tax from it.
                ' Example: a gross of 1050 at rate 5 gives tax 1050×5/105 = 50 and net 1000.
                If Mid$(ComboTaxtype.Text, 1, 1) = "1" Then
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = (TxtTotalall.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value)
                    TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
                End If

                ' Tax type "2" adds the tax on top. Example: a net of 1000 at rate 5 gives tax 50
                ' and gross 1050.
                If Mid$(ComboTaxtype.Text, 1, 1) = "2" Then
                    TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = (TxtTotaltrade.Value * TxtTaxrate.Value) / 100
                    TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
                End If

                ' Tax type "3" carries no tax, so net and gross both equal the amount minus the
                ' reduce.
                If Mid$(ComboTaxtype.Text, 1, 1) = "3" Then
                    TxtTotaltax.Value = 0
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltrade.Value = TxtTotalall.Value
                End If

            End If  '付現

            If ComboPaytype.SelectedIndex = 1 Then
                GridView.MoveFirst()
                For i = 0 To GridView.RowCount - 1
                    If GridView.GetFocusedRowCellValue("Sttype") = "2" Then
                        totalAmount = totalAmount + GridView.GetFocusedRowCellValue("Amount")
                    End If
                    GridView.MoveNext()
                Next
                GridView.MoveFirst()

                TxtTotalamount.Value = totalAmount
                If TxtReducepercent.Value > 0 Then
                    TxtTotalreduce.Value = (TxtTotalamount.Value * TxtReducepercent.Value) / 100 'reduceamount
                End If

                If Mid$(ComboTaxtype.Text, 1, 1) = "1" Then
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = (TxtTotalall.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value)
                    TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
                End If

                If Mid$(ComboTaxtype.Text, 1, 1) = "2" Then
                    TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = (TxtTotaltrade.Value * TxtTaxrate.Value) / 100
                    TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
                End If

                If Mid$(ComboTaxtype.Text, 1, 1) = "3" Then
                    TxtTotaltax.Value = 0
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltrade.Value = TxtTotalall.Value
                End If

            End If '賒帳

            ' Index 2 takes the footer total of the Amount column, which covers every row
            ' regardless of Sttype. That summary was refreshed at the start of the method.
            If ComboPaytype.SelectedIndex = 2 Then
                TxtTotalamount.Value = Amount.SummaryItem.SummaryValue

                If TxtReducepercent.Value > 0 Then
                    TxtTotalreduce.Value = (TxtTotalamount.Value * TxtReducepercent.Value) / 100 'reduceamount
                End If

                If Mid$(ComboTaxtype.Text, 1, 1) = "1" Then
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = (TxtTotalall.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value)
                    TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
                End If

                If Mid$(ComboTaxtype.Text, 1, 1) = "2" Then
                    TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = (TxtTotaltrade.Value * TxtTaxrate.Value) / 100
                    TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
                End If

                If Mid$(ComboTaxtype.Text, 1, 1) = "3" Then
                    TxtTotaltax.Value = 0
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltrade.Value = TxtTotalall.Value
                End If

            End If  '自費

            ' Index 3 forces the amount to zero, so a positive percent also yields a reduce of
            ' zero.
            If ComboPaytype.SelectedIndex = 3 Then
                TxtTotalamount.Value = 0
                If TxtReducepercent.Value > 0 Then
                    TxtTotalreduce.Value = (TxtTotalamount.Value * TxtReducepercent.Value) / 100 'reduceamount
                End If

                If Mid$(ComboTaxtype.Text, 1, 1) = "1" Then
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = (TxtTotalall.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value)
                    TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
                End If

                If Mid$(ComboTaxtype.Text, 1, 1) = "2" Then
                    TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = (TxtTotaltrade.Value * TxtTaxrate.Value) / 100
                    TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
                End If

                If Mid$(ComboTaxtype.Text, 1, 1) = "3" Then
                    TxtTotaltax.Value = 0
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltrade.Value = TxtTotalall.Value
                End If

            End If

            GridView.FocusedRowHandle = intSelect
            ' Sale type "2" writes payment type "5" with no money. Any other sale type writes
            ' payment type "1" for the full gross total, which is the reason this step runs after
            ' the totals are computed.
            If Mid$(ComboSaletype.Text, 1, 1) = "2" Then
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paytype"), "5")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Part"), "-")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paymoney"), 0)

            Else
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paytype"), "1")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Part"), "-")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paymoney"), TxtTotalall.Value)

            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the focused row's unit Cost according to its Costtype, then writes Cutquan, Sumcost and
    ''' Sumprice. Cost is 0 when the quantity is not positive, when Costtype is "3" or unrecognised,
    ''' or when the lookup value cannot be converted.
    ''' </summary>
    Private Sub CalculateCost()
        Try
            ' Picks the command class that matches myDatabasetype (0 OleDb, 1 SqlClient, 2 MySql)
            ' so it fits the shared connection myConn.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDb.OleDbCommand
                Case 1
                    myCmd = New SqlClient.SqlCommand
                Case 2
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
            End Select
            ' mChkLoop stays False for the whole method. The Finally block sets it True again
            ' after an error and also after the Exit Sub below.
            mChkLoop = False

            Dim cost As Decimal
            Dim Datetype As String
            Dim Stcode As String
            Dim Stitem As Integer
            Dim Cnt As Decimal
            Dim Qty1 As Decimal
            Dim Costtype As String           '0:標準成本
            Dim Cuttype As String 'Cuttype  1樣品2請購3緊急
            Dim Xct As Decimal '折扣工時
            Dim Sumct As Decimal '工時小計
            Dim Price As Decimal
            Dim Sumpri As Decimal

            Dim SQL As String

            Qty1 = GridView.GetFocusedRowCellValue("Quan")
            Xct = GridView.GetFocusedRowCellValue("Stcut")

            '計算工時數
            Cnt = Qty1 * Xct
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), Cnt)



            ' The database lookup runs only for a positive quantity. Otherwise cost is 0, and so
            ' are Sumcost and Sumprice.
            If Qty1 > 0 Then

                Stcode = GridView.GetFocusedRowCellValue("Stcode")          '品號
                Stitem = GridView.GetFocusedRowCellValue("Stitem")          '項次
                Costtype = GridView.GetFocusedRowCellValue("Costtype")      '成本類別
                Cuttype = GridView.GetFocusedRowCellValue("Cuttype")        '折扣別

                ' OleDb binds parameters by position with "?", while the other providers use the
                ' named "@Stcode". The single AddWithValue below serves both, and it sends an
                ' empty string when Stcode is Nothing.
                Dim StcodeParam As String = "@Stcode"
                If myDatabasetype = 0 Then StcodeParam = "?"

                ' Standard cost comes from the View_stcount row that matches both Stcode and the
                ' row's Stitem, which is concatenated into the SQL as an integer.
                If Costtype = "1" Then       '標準成本

                    SQL = "Select  *  From View_stcount  Where Stcode=" & StcodeParam
                    SQL = SQL & " And Stitem=" & Stitem
                    ' The shared connection is closed if open and then reopened with myStrConn, so
                    ' each lookup starts on a fresh connection.
                    If myConn.State = ConnectionState.Open Then myConn.Close()
                    myConn.ConnectionString = myStrConn
                    myConn.Open()
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", If(Stcode, ""))

                        mySqldr = .ExecuteReader
                    End With
                    ' Only the first row returned is used. Cost is Stcut × Stdcost, for example 2
                    ' × 150 = 300. A value that cannot be converted sets cost to 0.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Try
                            cost = Xct * mySqldr.Item("Stdcost")   '依 Stdcost 單位標準成本
                        Catch
                            cost = 0
                        End Try
                    End If
                    mySqldr.Close()

                End If

                ' Weighted average cost divides Sum(Amount) by Sum(Addquan) over View_recv rows
                ' for this Stcode dated from myDatebegin to now, excluding Buystatus '3'.
                If Costtype = "2" Then       '加權平均事先已有去關掉

                    SQL = "Select (Sum(Amount)/Sum(Addquan) ) as Costs " & _
                    " From View_recv Where Stcode=" & StcodeParam    '  儲存於View_stock, 含進貨單及進貨退回及調整單
                    SQL = SQL & " And Days Between " & SeekDate(myDatebegin) & " And " & SeekDate(Date.Now)
                    SQL = SQL & " And Buystatus<>'3' "

                    If myConn.State = ConnectionState.Open Then myConn.Close()
                    myConn.ConnectionString = myStrConn
                    myConn.Open()
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", If(Stcode, ""))

                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    ' An aggregate query returns one row even when nothing matches, so HasRows is
                    ' True and Costs comes back null. The conversion then fails, and the inner
                    ' Catch sets cost to 0.
                    If mySqldr.HasRows = True Then
                        Try
                            cost = Xct * mySqldr.Item("Costs") '依 costs 單位成本
                        Catch
                            cost = 0
                        End Try

                    End If

                    mySqldr.Close()

                End If

                ' Manual entry still writes 0 to the Cost cell below, replacing any value the row
                ' held.
                If Costtype = "3" Then       ' 人工輸入
                    cost = 0
                End If

            Else
                cost = 0

            End If

            '設定單位成本
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), cost)

            '設定絕對工時成本
            Sumct = cost * Qty1
            ' Example: a cost of 300 and a quantity of 4 give Sumcost 1200.
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), Sumct)

            '設定總工時售價
            Price = GridView.GetFocusedRowCellValue("Price") '售價單價
            Sumpri = Price * Qty1
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), Sumpri)

            ' Leaves before the Catch block, but Finally still sets mChkLoop back to True.
            Exit Sub

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Finally
            mChkLoop = True
        End Try

    End Sub

    ''' <summary>
    ''' Changing the payment type rebuilds every document total with CalTaxPaytype.
    ''' </summary>
    Private Sub ComboPaytype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboPaytype.SelectedIndexChanged
        CalTaxPaytype()

    End Sub

    ''' <summary>
    ''' Opens the item search dialog modally at a fixed position, then reads the shared
    ''' myFormParameterStr values after it closes and passes them to ShowStcode.
    ''' </summary>
    Private Sub RpStcode_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpStcode.ButtonClick
        Dim myFrm As New Frm_seekstsale
        myFrm.Location = New Point(129, 101) '限制在表單內
        myFrm.ShowDialog(Me)
        myFrm.Dispose()
        ShowStcode(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC)

        ' The focused row's Stcode is written only when a non-empty code was returned, with
        ' mChkLoop set False during the write.
        If myFormParameterStrA.Length > 0 Then
            mChkLoop = False
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), myFormParameterStrA)
            mChkLoop = True
        End If

    End Sub


End Class
