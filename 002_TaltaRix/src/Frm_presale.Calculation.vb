' Recalculates a presale line and the document totals whenever a grid cell is edited. Edits to
' Quan, Price or Reduceitem run CalculateCost, CalcalateReduce and CalTax in that order where they
' apply: cost and line price first, then the item discount that reads Sumprice, then Amount and
' the tax totals that read both. While each of these writes grid cells it sets mChkLoop to False,
' so the CellValueChanged events raised by those writes return at once, and it restores the flag
' in Finally. Cost and discount data come from database views through the shared myConn, myCmd and
' mySqldr, with the provider chosen by myDatabasetype.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar

Partial Public Class Frm_presale
    Inherits System.Windows.Forms.Form

#Region "Dim Variables"
#End Region

    ''' <summary>
    ''' Dispatches on the edited column's name; edits to any other column do nothing here.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        '1. Stcode
        '2. Quan
        '3. Price

        Dim mStcode As String

        Dim mQuan As Decimal
        Dim mCut As Decimal
        Dim mQuancut As Decimal

        ' mChkLoop is False while a calculation routine is writing cells, so the events those
        ' writes raise stop here instead of starting the calculation again.
        If mChkLoop = False Then
            Exit Sub
        End If

        '>>On Stcode
        If e.Column.Name = "Stcode" Then
            mStcode = e.Value
            ShowStcode(mStcode)
        End If

        '>>On Quan
        If e.Column.Name = "Quan" Then
            ' Cutquan is the quantity in base units, Quan times the Stcut factor, e.g. 3 times 12
            ' gives 36.
            mCut = GridView.GetFocusedRowCellValue("Stcut")
            mQuan = GridView.GetFocusedRowCellValue("Quan")
            mQuancut = mQuan * mCut
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mQuancut)
            ' Order matters: CalcalateReduce reads the Sumprice set by CalculateCost, and CalTax
            ' reads the Sumprice and Reduceitem set by both.
            CalculateCost()
            CalcalateReduce()
            CalTax()
        End If

        '>>On Price
        If e.Column.Name = "Price" Then
            CalculateCost()
            CalTax()
        End If

        '>On Reduceitem
        If e.Column.Name = "Reduceitem" Then
            CalculateCost()
            CalTax()
        End If

    End Sub

    ''' <summary>
    ''' Clears myCmd's parameters and binds the stock code as the only parameter, with Nothing sent
    ''' as an empty string, then returns the matching WHERE clause. myCmd must already be the
    ''' command for the current provider, because the parameter is created by it and added to it.
    ''' </summary>
    Private Function StcodeCondition(ByVal mStcode As String) As String
        Dim mParam As Object
        myCmd.Parameters.Clear()
        mParam = myCmd.CreateParameter()
        mParam.ParameterName = "@Stcode"
        mParam.Value = If(mStcode, "")
        myCmd.Parameters.Add(mParam)
        ' OleDb (type 0) takes positional ? placeholders, while the SqlClient and MySql commands
        ' take the named @Stcode.
        If myDatabasetype = 0 Then
            Return " Where Stcode=?"
        End If
        Return " Where Stcode=@Stcode"
    End Function

    ''' <summary>
    ''' Sets Cutquan, Cost, Sumcost and Sumprice on the focused row. The unit cost depends on
    ''' Costtype and is scaled by Stcut, because the cost read from the database is per base unit.
    ''' </summary>
    Private Sub CalculateCost()

        Dim mStcode As String
        Dim mStitem As Integer
        Dim mQuan As Decimal
        Dim mStQuan As Decimal
        Dim mCosttype As String
        Dim mCuttype As String
        Dim mCut As Decimal
        Dim mCost As Decimal
        Dim mSumCost As Decimal
        Dim mPrice As Decimal
        Dim mTotres As Decimal
        Dim mSQL As String

        Try

            ' A new command is built on each run, so parameters left over from an earlier query do
            ' not carry over.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                Case 1
                    myCmd = New SqlClient.SqlCommand
                Case 2
                    myCmd = New MySqlCommand
            End Select

            mChkLoop = False

            mQuan = GridView.GetFocusedRowCellValue("Quan")
            mCut = GridView.GetFocusedRowCellValue("Stcut")

            mStQuan = mQuan * mCut
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mStQuan)

            ' A zero or negative quantity always gives a cost of 0 and skips every query.
            If mQuan > 0 Then

                mStcode = GridView.GetFocusedRowCellValue("Stcode")
                mStitem = GridView.GetFocusedRowCellValue("Stitem")
                mCosttype = GridView.GetFocusedRowCellValue("Costtype")
                mCuttype = GridView.GetFocusedRowCellValue("Cuttype")

                ' Costtype 1 takes the stored standard cost, Stdcost, from the View_stcount row
                ' for this code and Stitem.
                If mCosttype = "1" Then
                    mSQL = "Select  *  From View_stcount " & _
                     StcodeCondition(mStcode)

                    mSQL = mSQL & " And Stitem=" & mStitem

                    With myConn
                        ' The shared connection is closed and reopened before each query, so an
                        ' earlier reader left open on it does not block this one.
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    ' If no row matches, Read finds nothing, HasRows is False, and the cost keeps
                    ' its default of 0.
                    If mySqldr.HasRows = True Then
                        Try
                            mCost = mCut * mySqldr.Item("Stdcost")
                        Catch
                            mCost = 0
                        End Try
                    End If
                    mySqldr.Close()
                End If

                ' Costtype 2 takes the average received cost, total Amount over total Addquan from
                ' View_recv, between myDatebegin and today and leaving out Buystatus 3.
                If mCosttype = "2" Then
                    mSQL = "Select (Sum(Amount)/Sum(Addquan) ) as Costs " & _
                 " From View_recv" & StcodeCondition(mStcode)

                    mSQL = mSQL & " And Days Between " & SeekDate(myDatebegin) & " And " & SeekDate(Date.Now)
                    mSQL = mSQL & " And Buystatus<>'3' "
                    With myConn
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Try
                            ' When no receipts match, the aggregate is NULL, CDec throws, and the
                            ' cost falls back to 0. A Costtype that is not 1, 2 or 3 also leaves
                            ' the cost at 0.
                            mCost = mCut * CDec(mySqldr.Item("Costs"))
                        Catch
                            mCost = 0
                        End Try
                    End If
                    mySqldr.Close()
                End If

                If mCosttype = "3" Then
                    mCost = 0
                End If


            Else
                mCost = 0
            End If


            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), mCost)

            ' Example: cost 30 and quantity 3 give Sumcost 90, and price 40 gives Sumprice 120.
            mSumCost = mCost * mQuan
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mSumCost)

            mPrice = GridView.GetFocusedRowCellValue("Price")
            mTotres = mPrice * mQuan

            GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), mTotres)

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
        End Try

    End Sub

    ''' <summary>
    ''' Sets the focused row's Amount, then rebuilds the footer totals and splits them into net, tax
    ''' and gross according to the tax type.
    ''' </summary>
    Private Sub CalTax()

        Dim mTotResItem As Decimal
        Dim mresitem As Decimal
        Dim mSumPriceitem As Decimal
        Dim mTaxtype As String

        Try

            mChkLoop = False

            '>>เอาค่าลงฟิลด์
            GridView.UpdateTotalSummary()

            '>>ยอดรวมทั้งสิ้น -> ลดท้าย
            mresitem = GridView.GetFocusedRowCellValue("Reduceitem")
            mSumPriceitem = GridView.GetFocusedRowCellValue("Sumprice")
            ' The line amount is the line price less its item discount, e.g. 120 minus 12 gives
            ' 108.
            mTotResItem = mSumPriceitem - mresitem

            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), mTotResItem)

            ' The summaries are refreshed again so the Amount total already includes the value
            ' just written.
            GridView.UpdateTotalSummary()
            TxtTotalprice.Value = Amount.SummaryItem.SummaryValue
            TxtTotalreduceitem.Value = Reduceitem.SummaryItem.SummaryValue

            '(ลดท้าย %) -> ทั้งหมด
            If TxtReducepercent.Value > 0 Then
                ' The document discount is recomputed only when a percentage is set. Otherwise
                ' TxtTotalreduce keeps whatever value it already holds.
                TxtTotalreduce.Value = ((TxtTotalprice.Value * TxtReducepercent.Value) / 100)
            End If
            '>>จำนวนเงิน = ทั้งหมด - หักยอด(%)
            TxtTotalamount.Value = TxtTotalprice.Value - TxtTotalreduce.Value

            'Cal tax type
            '1. VAT In
            '2. VAT Ex
            '3. None
            mTaxtype = Mid(ComboTaxtype.Text, 1, 1)
            ' The tax type is the first character of the combo text. Type 1 treats the amount as
            ' tax-inclusive: at 7 percent, 107 splits into a tax of 7 and a net of 100.
            If mTaxtype = "1" Then
                TxtTotalall.Value = TxtTotalamount.Value
                TxtTotaltax.Value = (TxtTotalall.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value)
                TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
            End If

            ' Type 2 adds tax on top of the amount: 100 at 7 percent gives a tax of 7 and a total
            ' of 107. For any type other than 1, 2 or 3, the three totals stay as they were.
            If mTaxtype = "2" Then
                TxtTotaltrade.Value = TxtTotalamount.Value
                TxtTotaltax.Value = (TxtTotaltrade.Value * TxtTaxrate.Value) / 100
                TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
            End If

            If mTaxtype = "3" Then
                TxtTotalall.Value = TxtTotalamount.Value
                TxtTotaltax.Value = 0
                TxtTotaltrade.Value = TxtTotalall.Value
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
        End Try

    End Sub

    Private Sub TxtReducepercent_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtReducepercent.Leave
        ' Unlike CalTax, this recomputes the discount even when the percentage is 0, which resets
        ' TxtTotalreduce to 0.
        TxtTotalreduce.Value = ((TxtTotalprice.Value * TxtReducepercent.Value) / 100)
        CalTax()

    End Sub

    ''' <summary>
    ''' Reads the item's discount settings, Streducetype and Streduce, from View_stcount and writes
    ''' Reduceitem and Reduceitempercent on the focused row.
    ''' </summary>
    Private Sub CalcalateReduce()

        Dim mResult As Decimal
        Dim mStitem As Integer
        Dim mStcode As String
        Dim mSql As String
        Dim mSumPrice As Decimal

        Try

            mChkLoop = False

            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                Case 1
                    myCmd = New SqlClient.SqlCommand
                Case 2
                    myCmd = New MySqlCommand
            End Select

            mStitem = GridView.GetFocusedRowCellValue(GridView.Columns("Stitem"))
            mStcode = GridView.GetFocusedRowCellValue(GridView.Columns("Stcode"))
            mSql = "Select  *  From View_stcount " & _
                StcodeCondition(mStcode)
            mSql = mSql & " And Stitem=" & mStitem

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()

            If mySqldr.HasRows = True Then

                mSumPrice = GridView.GetFocusedRowCellValue(GridView.Columns("Sumprice"))

                ' Any type other than 2 treats Streduce as a percentage of Sumprice: 10 percent of
                ' 120 gives a Reduceitem of 12.
                If mySqldr.Item("Streducetype") <> "2" Then
                    mResult = mSumPrice * mySqldr.Item("Streduce") / 100
                    GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), mySqldr.Item("Streduce"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), mResult)
                Else
                    ' Type 2 treats Streduce as a fixed amount, so it is copied into Reduceitem as
                    ' it stands and the percentage is set to 0.
                    If mySqldr.Item("Streducetype") <> "1" Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0)
                        GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), mySqldr.Item("Streduce"))
                        mSumPrice = mSumPrice - (mSumPrice * mySqldr.Item("Streduce") / 100)
                    Else
                        GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0)
                        GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0)
                    End If
                End If
            End If
            mySqldr.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The connection is closed only when an error occurs; on success it stays open until
            ' the next query closes and reopens it.
            myConn.Close()
        Finally
            mChkLoop = True
        End Try


    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' KeyPreview is off while the grid has focus and back on when it loses focus, so the form
        ' does not receive keystrokes first while cells are being edited.
        KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub

End Class
