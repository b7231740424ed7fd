' Works out the money columns of the focused goods line and the document totals on the receiving
' form. CalculateCost fills Addquan, Cost, Sumcost and Amount, taking the unit cost from the
' database by the row's cost type. Caldataitem redoes only Sumcost and Amount from a Cost already
' in the row. CalTax then rolls the grid footer sums into the discount, tax and grand total boxes
' and fills the payment row. Each method that writes cells lowers the shared mChkLoop flag while
' it writes and raises it again afterwards, including on error.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Data

Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

#Region "Variable"
#End Region

#Region "Declare"

    ''' <summary>
    ''' Any value of myDatabasetype other than 0, 1 or 2 leaves myConn and myCmd as they were.
    ''' </summary>
    Private Sub CalculateCost()


        mChkLoop = False
        Select Case myDatabasetype
            Case 0      ' OleDB
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1      ' SQLserver
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2      'MYSql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim ds As DataSet
        Dim mCost As Decimal
        Dim mCosttype, mCuttype As String
        Dim mQuan, mAddquan, mSumc, mReduce, mAmount As Decimal
        Dim mStcode As String

        Dim mStitem As Int32
        Dim mCut As Decimal

        Dim mStr As String = ""
        ' OleDb binds parameters by position with "?", while the SQL Server and MySQL providers
        ' bind by the name "@Stcode".
        Dim mParam As String = If(myDatabasetype = 0, "?", "@Stcode")

        Dim oledr As OleDb.OleDbDataReader
        Dim sqldr As SqlClient.SqlDataReader
        Dim mydr As MySql.Data.MySqlClient.MySqlDataReader
        Try


            With myConn
                ' Closes a connection left open by an earlier call before the connection string is
                ' set again.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mQuan = GridView.GetFocusedRowCellValue("Quan")
            mCut = GridView.GetFocusedRowCellValue("Stcut")


            ' Quantity in smallest units is Quan times the pack size Stcut; for example, Quan 3
            ' and Stcut 12 give Addquan 36.
            mAddquan = mQuan * mCut
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), mAddquan)
            If mQuan > 0 Then
                mStcode = GridView.GetFocusedRowCellValue("Stcode")
                mStitem = GridView.GetFocusedRowCellValue("Stitem")
                mCosttype = GridView.GetFocusedRowCellValue("Costtype")
                mCuttype = GridView.GetFocusedRowCellValue("Cuttype")

                ' Cost type 1 takes the standard cost from View_stcount for this code and item,
                ' scaled by Stcut; for example, Stdcost 2.5 and Stcut 12 give 30. If no row comes
                ' back, mCost keeps its default of 0, and an unreadable Stdcost also gives 0.
                If mCosttype = "1" Then '1=STD,2=AVR,3=ระบุเอง
                    mStr = "Select  *  From View_stcount  Where Stcode=" & mParam
                    mStr = mStr & " And Stitem=" & mStitem
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Parameters.Clear()
                        Dim mPrm As Object = .CreateParameter()
                        mPrm.ParameterName = "@Stcode"
                        ' A null Stcode is sent as an empty string.
                        mPrm.Value = If(mStcode, "")
                        .Parameters.Add(mPrm)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Try
                            mCost = mCut * mySqldr.Item("Stdcost")
                        Catch
                            mCost = 0
                        End Try
                    End If
                    mySqldr.Close()
                End If

                ' Cost type 2 uses the average cost Sum(Amount)/Sum(Addquan) over receipts from
                ' myDatebegin to now, leaving out Buystatus '3', times Stcut. A null result or a
                ' zero sum falls into the inner Catch and gives a cost of 0.
                If mCosttype = "2" Then '1=STD,2=AVR,3=ระบุเอง
                    mStr = "Select (Sum(Amount)/Sum(Addquan) ) as Costs  From View_recv Where Stcode=" & mParam

                    mStr = mStr + " And Days Between " & SeekDate(myDatebegin) & " And " & _
                        SeekDate(Date.Now)
                    mStr = mStr + " And Buystatus<>'3' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Parameters.Clear()
                        Dim mPrm As Object = .CreateParameter()
                        mPrm.ParameterName = "@Stcode"
                        mPrm.Value = If(mStcode, "")
                        .Parameters.Add(mPrm)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Try
                            mCost = mCut * CDec(mySqldr.Item("Costs"))
                        Catch
                            mCost = 0
                        End Try
                    End If
                    mySqldr.Close()
                End If

                ' Cost type 3 is entered by hand, so a cost of 0 is written here and the user keys
                ' in the real value.
                If mCosttype = "3" Then '1=STD,2=AVR,3=ระบุเอง
                    mCost = 0
                End If
            Else
                mCost = 0
            End If

            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), mCost)
            ' For example, Cost 30 and Quan 3 give Sumcost 90; with Reduceitem 10, Amount becomes
            ' 80.
            mSumc = mCost * mQuan
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mSumc)

            mReduce = GridView.GetFocusedRowCellValue("Reduceitem")

            mAmount = mSumc - mReduce
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), mAmount)

            mySqldr.Close()
            myConn.Close()


        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Raised again even after an error, so later cell edits are not left with the flag
            ' lowered.
            mChkLoop = True
            If myConn IsNot Nothing Then myConn.Close()


        End Try
    End Sub


    ''' <summary>
    ''' Used when Cost was keyed in directly. It makes no database call, applies Sumcost = Cost ×
    ''' Quan and Amount = Sumcost − Reduceitem, and then refreshes the footer totals.
    ''' </summary>
    Private Sub Caldataitem()
        Try

            mChkLoop = False
            Dim mQuan, mCost, mSumc, mReduce, mAmount As Decimal

            mQuan = GridView.GetFocusedRowCellValue("Quan")
            mCost = GridView.GetFocusedRowCellValue("Cost")
            mSumc = mCost * mQuan
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mSumc)

            mReduce = GridView.GetFocusedRowCellValue("Reduceitem")

            mAmount = mSumc - mReduce
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), mAmount)
            GridView.UpdateTotalSummary()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True


        End Try
    End Sub

    Private Sub CalTax()
        Try
            ' Both grids' summaries must be refreshed first, or the SummaryValue reads below
            ' return stale totals.
            GridView.UpdateTotalSummary()
            GridViewRecvpay.UpdateTotalSummary()
            Dim mRecvpay, mSumcost, mReduce As Decimal
            mRecvpay = Paymoney.SummaryItem.SummaryValue
            mSumcost = Sumcost.SummaryItem.SummaryValue
            mReduce = Reduceitem.SummaryItem.SummaryValue
            TxtTotalamount.Value = Amount.SummaryItem.SummaryValue

            ' When the percentage is 0, TxtTotalreduce is not changed, so a discount typed by hand
            ' stays.
            If TxtReducepercent.Value > 0 Then
                TxtTotalreduce.Value = TxtTotalamount.Value * TxtReducepercent.Value / 100
            End If

            ' Tax type 1 treats the amount as tax-included; for example, 107 at 7% gives tax
            ' 107×7/107 = 7 and trade value 100.
            If Mid(ComboTaxtype.Text, 1, 1) = "1" Then
                TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                TxtTotaltax.Value = TxtTotalall.Value * TxtTaxrate.Value / (100 + TxtTaxrate.Value)
                TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
            End If

            ' Tax type 2 adds tax on top; for example, a trade value of 100 at 7% gives tax 7 and
            ' a total of 107.
            If Mid(ComboTaxtype.Text, 1, 1) = "2" Then
                TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                TxtTotaltax.Value = TxtTotaltrade.Value * TxtTaxrate.Value / 100
                TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
            End If

            ' Tax type 3 carries no tax, so the total and the trade value are the same.
            If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                TxtTotaltax.Value = 0
                TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                TxtTotaltrade.Value = TxtTotalall.Value
            End If

            ' Credit purchases set the payment row to type "5" with 0 paid; any other buy type
            ' sets type "1" and pays the full total.
            If Mid(ComboBuytype.Text, 1, 1) = "2" Then 'เงินเชื่อ
                GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Paytype"), "5")
                GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Paymoney"), 0)
            Else
                GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Paytype"), "1")
                GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Paymoney"), TxtTotalall.Value)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the stock code lookup as a modal dialog. A non-empty myFormParameterStrA after it
    ''' closes means a code was chosen, and that code is shown and written into the focused row with
    ''' mChkLoop lowered.
    ''' </summary>
    Private Sub RpStcode_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpStcode.ButtonClick

        Dim objfrm As New Frm_seekstcode
        objfrm.Location = New Point(129, 101)
        objfrm.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then
            ShowStcode(myFormParameterStrA, 1)
            mChkLoop = False
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), myFormParameterStrA)

            mChkLoop = True
        End If


    End Sub


#End Region

End Class
