' Works out the money values of the focused sale line and the sale totals on this form.
' CalculateCost fills Cutquan, Cost, Sumcost and Sumprice. CalcalateReduce reads the item's
' discount settings and fills Reduceitempercent and Reduceitem from Sumprice. CalTax subtracts
' Reduceitem from Sumprice and derives the totals, tax and payment row. Because each step reads
' what the one before wrote, they are run as cost, then reduce, then tax. All three share the
' myConn, myCmd and mySqldr fields, and they keep mChkLoop False while working and set it back to
' True in Finally.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns

Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports MySql.Data.MySqlClient

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prices the focused row. The unit cost comes from the database, and the lookup used depends
    ''' on the row's Costtype.
    ''' </summary>
    Private Sub CalculateCost()

        mChkLoop = False
        ' Builds a fresh connection and command for the configured provider. For OleDb (type 0)
        ' the SQL uses the positional "?" placeholder, and for the others the named "@Stcode".
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim dsx1 As DataSet
        Dim cost, mStcut, mQuan, mPrice, Sumcost, Pricesum As Decimal

        Dim mTypeCut As String

        Dim mCosttype As String
        Dim mStcode As String
        Dim mStitem As Integer
        Dim mSQLx As String

        mSQLx = ""

        Try
            ' The connection is closed first because ADO.NET does not allow ConnectionString to
            ' change while a connection is open.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' The row's Quan times its Stcut is written into the Cutquan column. For example, Quan
            ' 3 and Stcut 12 give 36.
            mQuan = GridView.GetFocusedRowCellValue("Quan")

            mStcut = GridView.GetFocusedRowCellValue("Stcut")

            Sumcost = mQuan * mStcut

            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), Sumcost)

            ' When Quan is zero or negative, no lookup is done and Cost is set to 0.
            If mQuan > 0 Then

                mStcode = GridView.GetFocusedRowCellValue("Stcode")

                mStitem = GridView.GetFocusedRowCellValue("Stitem")

                mCosttype = GridView.GetFocusedRowCellValue("Costtype")
                mTypeCut = GridView.GetFocusedRowCellValue("Cuttype")


                ' Costtype "1" uses the item's standard cost per unit multiplied by Stcut. For
                ' example, Stdcost 5 and Stcut 12 give a cost of 60.
                If mCosttype = "1" Then
                    mSQLx = "Select  *  From View_stcount  Where Stcode=" & If(myDatabasetype = 0, "?", "@Stcode")
                    mSQLx = mSQLx & " And Stitem=" & mStitem
                    myCmd.CommandType = CommandType.Text
                    myCmd.CommandText = mSQLx
                    myCmd.Connection = myConn
                    myCmd.Parameters.AddWithValue("@Stcode", If(mStcode, ""))
                    mySqldr = myCmd.ExecuteReader

                    ' If no row matches, cost keeps its default of 0.
                    mySqldr.Read()

                    If mySqldr.HasRows = True Then
                        Try
                            ' If Stdcost cannot be read or converted, for example when it is a
                            ' database null, the catch sets cost to 0 instead of aborting the
                            ' whole calculation.
                            cost = mStcut * mySqldr.Item("Stdcost")
                        Catch There As System.Exception
                            cost = 0

                        End Try

                    End If
                    mySqldr.Close()
                End If

                If mCosttype = "2" Then
                    ' Costtype "2" uses the average received cost: summed Amount divided by summed
                    ' Addquan over the dates from myDatebegin to today, leaving out Buystatus '3'.
                    ' For example, receipts of 100 for 10 units and 200 for 20 units give 10, and
                    ' with Stcut 12 the cost is 120.
                    mSQLx = "Select (Sum(Amount)/Sum(Addquan) ) as Costs  From View_recv Where Stcode=" & If(myDatabasetype = 0, "?", "@Stcode")

                    mSQLx = mSQLx & " And Days Between " & SeekDate(myDatebegin) & " And " & SeekDate(Date.Now)

                    mSQLx = mSQLx & " And Buystatus<>'3' "

                    ' The connection opened at the start of the method is closed here and opened
                    ' again before this query runs.
                    With myConn
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQLx
                        .Connection = myConn
                        .Parameters.AddWithValue("@Stcode", If(mStcode, ""))

                    End With

                    mySqldr = myCmd.ExecuteReader

                    mySqldr.Read()

                    If mySqldr.HasRows = True Then
                        Try
                            cost = mStcut * mySqldr.Item("Costs")
                        Catch There As System.Exception
                            cost = 0

                        End Try
                    End If
                    mySqldr.Close()
                End If


                ' Costtype "3" carries no cost, and any other Costtype value also leaves cost at
                ' 0.
                If mCosttype = "3" Then
                    cost = 0
                End If


            Else
                cost = 0
            End If

            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), cost)

            ' Line cost is unit cost times Quan. A cost of 60 and Quan 3 give a Sumcost of 180.
            Sumcost = cost * mQuan

            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), Sumcost)

            ' ====================================================================================
            ' ====================================================================================
            ' ====================================================================================

            mPrice = GridView.GetFocusedRowCellValue("Price")

            ' Sumprice is worked out whichever cost path ran, so the selling total is still
            ' refreshed when Quan is 0.
            Pricesum = (mPrice * mQuan)

            GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), Pricesum)


            mySqldr.close()


            myConn.close()

        Catch ex As Exception

            ' An error is shown with the mErrorMsg prefix, and the values written to the grid
            ' before the failure stay in place.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            If myConn IsNot Nothing Then myConn.Close()

        Finally

            ' This runs on success and on failure, so the flag never stays False.
            mChkLoop = True

        End Try


    End Sub


    ''' <summary>
    ''' Works out the focused row's Amount and then the sale totals, the tax split and the default
    ''' payment row.
    ''' </summary>
    Private Sub CalTax()

        Dim Amount As Decimal
        Dim Reduce As Decimal, Pricesum As Decimal
        Dim CutType As String

        Try
            If GridView.RowCount = 0 Then Exit Sub
            mChkLoop = False


            ' The summary is refreshed both before and after Amount is written, so that
            ' Amount.SummaryItem already includes the new value when it is read below.
            Me.GridView.UpdateTotalSummary()

            Reduce = GridView.GetFocusedRowCellValue("Reduceitem")

            Pricesum = GridView.GetFocusedRowCellValue("Sumprice")

            ' Net line amount, for example a Sumprice of 500 with a Reduceitem of 50 gives 450.
            Amount = Pricesum - Reduce

            Me.GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), Amount)

            Me.GridView.UpdateTotalSummary()

            ' ======================================================

            Me.TxtTotalamount.Value = Me.Amount.SummaryItem.SummaryValue

            ' A positive percentage replaces the whole-sale discount. For example, 1000 at 5
            ' percent gives 50. When the percentage is zero or less, the value already in
            ' TxtTotalreduce is kept.
            If TxtReducepercent.Value > 0 Then

                TxtTotalreduce.Value = (TxtTotalamount.Value * TxtReducepercent.Value) / 100
            End If


            ' The first character of the tax type chooses the method: "1" means the totals already
            ' include tax, "2" adds tax on top, and "3" charges no tax.
            CutType = Mid(ComboTaxtype.Text, 1, 1)


            If CutType = "1" Then
                TxtTotalall.Value = (TxtTotalamount.Value) - TxtTotalreduce.Value

                ' Tax is taken out of a tax-inclusive total. For example, 1070 at 7 percent gives
                ' 1070*7/107 = 70, which leaves 1000 as the trade value.
                TxtTotaltax.Value = (TxtTotalall.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value)

                TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value

            End If


            If CutType = "2" Then


                TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value


                ' Tax is added on top. For example, a trade value of 1000 at 7 percent gives a tax
                ' of 70 and a total of 1070.
                TxtTotaltax.Value = (TxtTotaltrade.Value * TxtTaxrate.Value) / 100

                TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value

            End If

            If CutType = "3" Then
                TxtTotalall.Value = TxtTotalamount.Value - Me.TxtTotalreduce.Value

                TxtTotaltax.Value = 0

                TxtTotaltrade.Value = TxtTotalall.Value


            End If
            ' Sale type "2" sets the focused payment row to Paytype "5" with nothing paid. Any
            ' other sale type sets Paytype "1" and pays the full total.
            If Mid(ComboSaletype.Text, 1, 1) = "2" Then ' เชือ

                Me.GridViewSalepay.SetFocusedRowCellValue(GridViewSalepay.Columns("Paytype"), "5")

                Me.GridViewSalepay.SetFocusedRowCellValue(GridViewSalepay.Columns("Paymoney"), 0)

            Else
                Me.GridViewSalepay.SetFocusedRowCellValue(GridViewSalepay.Columns("Paytype"), "1")

                Me.GridViewSalepay.SetFocusedRowCellValue(GridViewSalepay.Columns("Paymoney"), TxtTotalall.Value)

            End If

        Catch ex As Exception

            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


        Finally

            mChkLoop = True

        End Try

    End Sub

    ''' <summary>
    ''' Reads the item's discount rule from View_stcount and turns it into the focused row's
    ''' Reduceitempercent and Reduceitem. It does nothing when the grid is empty.
    ''' </summary>
    Private Sub CalcalateReduce()

        If GridView.RowCount = 0 Then
            Exit Sub
        End If

        mChkLoop = False

        Dim dsx1 As DataSet
        Dim Reduce As Decimal, Pricesum As Decimal
        Dim mStitem As Integer
        Dim mStcode As String
        Dim mSQLx As String

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mSQLx = ""
        Try

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mStitem = GridView.GetFocusedRowCellValue(GridView.Columns("Stitem"))
            mStcode = GridView.GetFocusedRowCellValue(GridView.Columns("Stcode"))

            ' ======================================================
            ' อัตราส่วนลด
            mSQLx = "Select  *  From View_stcount  Where Stcode=" & If(myDatabasetype = 0, "?", "@Stcode")

            mSQLx = mSQLx & " And Stitem=" & mStitem
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQLx
                .Connection = myConn
                .Parameters.AddWithValue("@Stcode", If(mStcode, ""))

            End With

            mySqldr = myCmd.ExecuteReader

            mySqldr.Read()

            ' When the item is not found, the row's discount columns are left as they were.
            If mySqldr.HasRows = True Then

                Pricesum = GridView.GetFocusedRowCellValue(GridView.Columns("Sumprice"))


                ' Any Streducetype other than "2" is treated as a percentage of Sumprice. For
                ' example, 500 at 10 percent gives 50, and 10 is stored as the row percentage.
                If mySqldr.Item("Streducetype") <> "2" Then


                    Reduce = ((Pricesum * mySqldr.Item("Streduce")) / 100)

                    Me.GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), mySqldr.Item("Streduce"))
                    Me.GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), Reduce)

                Else


                    ' With Streducetype "2", Streduce is stored as a fixed discount amount and the
                    ' percentage column is set to 0.
                    If mySqldr.Item("Streducetype") <> "1" Then

                        Me.GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0)


                        Me.GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), mySqldr.Item("Streduce"))

                        Pricesum = Pricesum - ((Pricesum * mySqldr.Item("Streduce")) / 100)

                    Else
                        Me.GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0)

                        Me.GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0)

                    End If
                End If

                ' ============================================
            End If

            ' The reader and connection are closed only when no error occurs. The catch block
            ' closes just the connection.
            mySqldr.close()
            myConn.close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            myConn.Close()

        Finally

            mChkLoop = True

        End Try

    End Sub

End Class
