' Recalculates purchase-order line values and header totals in a DevExpress grid form, and resets
' the detail grid before linked order data is loaded. CalculateCost reads quantity and a cut
' factor from the focused row and looks up a unit cost by cost type. It writes Addquan, Cost,
' Sumcost and Amount back to the row, and Caldataitem repeats the last steps from the Cost already
' in the row. CalTax turns the grid's Amount summary into the header totals for the chosen tax
' type, and the Leave handlers rerun it. Each calculation sets mChkLoop to False while it writes
' and back to True in Finally, and database work picks OleDb, SqlClient or MySql classes by
' myDatabasetype through the shared myConn, myCmd and mySqldr.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_po
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Worked example: Quan 10 and Stcut 2 give Addquan 20. A Stdcost of 5 gives Cost 2*5=10,
    ''' Sumcost 10*10=100, and with Reduceitem 15, Amount 85. Cost is the looked-up price scaled by
    ''' Stcut, not the raw price.
    ''' </summary>
    Private Sub CalculateCost()
        Dim loSql As String = ""
        mChkLoop = False
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand

            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand

            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim lcCost, lcSumcost, lcReduceitem, lcAmount As Decimal
            Dim lcCosttype, lcCuttype As String
            Dim lcQuan, lcAddQuan, lcStcut As Decimal
            Dim lcStcode As String
            Dim lcStitem As Integer
            ' Access takes positional "?" placeholders and the other providers take the named
            ' @Stcode. The value is added as "@Stcode" in every case, and OleDb binds it by
            ' position. Stitem is joined into the text as an integer.
            Dim loParam As String = If(myDatabasetype = DatabaseType.Access, "?", "@Stcode")
            ' Calculate sum cost
            lcQuan = GridView.GetFocusedRowCellValue("Quan")
            lcStcut = GridView.GetFocusedRowCellValue("Stcut")
            lcAddQuan = lcQuan * lcStcut
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), lcAddQuan)

            ' A quantity of zero or less skips the lookup and forces Cost to 0, so Sumcost and
            ' Amount become minus Reduceitem.
            If lcQuan > 0 Then
                lcStcode = GridView.GetFocusedRowCellValue("Stcode")
                lcStitem = GridView.GetFocusedRowCellValue("Stitem")
                lcCosttype = GridView.GetFocusedRowCellValue("Costtype")
                lcCuttype = GridView.GetFocusedRowCellValue("Cuttype")
                ' A Costtype other than "1", "2" or "3" leaves lcCost at its Decimal default of 0.
                If lcCosttype = "1" Then ' Standard cost
                    loSql = "Select  *  From View_stcount  Where Stcode=" & loParam
                    loSql = loSql & " And Stitem=" & lcStitem
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = loSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", lcStcode)
                        mySqldr = .ExecuteReader()
                    End With
                    ' Read runs before HasRows. With no matching row lcCost stays 0, and a null or
                    ' non-numeric Stdcost is caught and also gives 0.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Try
                            lcCost = lcStcut * mySqldr.Item("Stdcost")
                        Catch
                            lcCost = 0
                        End Try
                    End If
                    mySqldr.Close()
                End If
                If lcCosttype = "2" Then ' Average cost of receipts
                    ' The unit cost is the amount-weighted average over receipts from myDatebegin
                    ' to now, leaving out Buystatus '3'. For example, amounts 100 and 200 over
                    ' Addquan 10 and 20 give 300/30=10, which is then multiplied by Stcut. With no
                    ' matching receipts the sums are null, CDec throws, and the inner Catch sets
                    ' 0. The dates come from SeekDate and are joined into the text.
                    loSql = "Select (Sum(Amount)/Sum(Addquan) ) as Costs  From View_recv Where Stcode=" & loParam
                    loSql = loSql & " And Days Between " & SeekDate(myDatebegin) & " And " & SeekDate(Date.Now)
                    loSql = loSql & " And Buystatus<>'3' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = loSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", lcStcode)
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Try
                            lcCost = lcStcut * CDec(mySqldr.Item("Costs"))
                        Catch
                            lcCost = 0
                        End Try
                    End If
                    mySqldr.Close()
                End If
                If lcCosttype = "3" Then ' No cost
                    lcCost = 0
                End If
            Else
                lcCost = 0
            End If
            ' Reduceitem is read from the row after Sumcost is written, so a discount already set
            ' on the line is subtracted again and not lost.
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), lcCost)
            lcSumcost = lcCost * lcQuan
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), lcSumcost)
            lcReduceitem = GridView.GetFocusedRowCellValue("Reduceitem")
            lcAmount = lcSumcost - lcReduceitem
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), lcAmount)
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' These close the reader and connection even when an exception left them open, and
            ' mChkLoop is restored on every path.
            If mySqldr IsNot Nothing AndAlso Not mySqldr.IsClosed Then mySqldr.Close()
            If myConn IsNot Nothing Then myConn.Close()
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes Sumcost and Amount from the Cost already in the row, without a database call.
    ''' Quan 3, Cost 4 and Reduceitem 2 give Sumcost 12 and Amount 10. The summary refresh lets
    ''' CalTax read the new total.
    ''' </summary>
    Private Sub Caldataitem()
        Try
            mChkLoop = False
            Dim lcAmount, lcSumcost, lcReduceitem, lcCost, lcQuan As Decimal
            lcQuan = GridView.GetFocusedRowCellValue("Quan")
            lcCost = GridView.GetFocusedRowCellValue("Cost")
            lcSumcost = lcCost * lcQuan
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), lcSumcost)
            lcReduceitem = GridView.GetFocusedRowCellValue("Reduceitem")
            lcAmount = lcSumcost - lcReduceitem
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), lcAmount)
            GridView.UpdateTotalSummary()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
        End Try
    End Sub

    Private Sub CalTax()
        Try

            Try
                mChkLoop = False
                GridView.UpdateTotalSummary()
                ' UpdateTotalSummary runs first so the Amount column summary includes the latest
                ' row edits.
                TxtTotalamount.Value = Amount.SummaryItem.SummaryValue ' Calculate Amount
                ' A positive percent overwrites TxtTotalreduce. At zero, a reduction typed
                ' directly into TxtTotalreduce is kept.
                If TxtReducepercent.Value > 0 Then  ' Calculate reduceall
                    TxtTotalreduce.Value = (TxtTotalamount.Value * TxtReducepercent.Value) / 100
                End If
                ' Type 1 treats the net amount as tax-inclusive. Total 1070, no reduction and rate
                ' 7 give tax 1070*7/107=70 and trade 1000.
                If Mid(ComboTaxtype.Text, 1, 1) = "1" Then
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = (TxtTotalall.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value)
                    TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
                End If
                ' Type 2 adds tax on top. Trade 1000 at rate 7 gives tax 70 and total 1070.
                If Mid(ComboTaxtype.Text, 1, 1) = "2" Then
                    TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltax.Value = (TxtTotaltrade.Value * TxtTaxrate.Value) / 100
                    TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
                End If
                ' Type 3 has no tax, so trade and total are equal. If the first character matches
                ' none of the three types, only the amount and reduction boxes change.
                If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                    TxtTotaltax.Value = 0
                    TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                    TxtTotaltrade.Value = TxtTotalall.Value
                End If
            Catch ex As Exception
                MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        Finally
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Opens the reduction dialog with the line's Sumcost and percent. The dialog returns the
    ''' amount in myFormParameterStrA and the percent in myFormParameterStrB. An empty StrA means
    ''' nothing is written, and Amount is not recomputed here.
    ''' </summary>
    Private Sub RpReduceitem_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpReduceItem.ButtonClick
        Dim FrmSeek As New Frm_seekcalreduce
        FrmSeek.Location = New Point(129, 101)
        FrmSeek.TxtCost.Value = GridView.GetFocusedRowCellValue("Sumcost")
        FrmSeek.TxtReducepercent.Value = GridView.GetFocusedRowCellValue("Reduceitempercent")
        FrmSeek.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then ' Pass reduce values
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), CDec(myFormParameterStrB))
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), CDec(myFormParameterStrA))
        End If
    End Sub

    ''' <summary>
    ''' The reduction is recomputed from the percent every time, so leaving the box at 0 clears any
    ''' reduction amount before the totals are redone.
    ''' </summary>
    Private Sub TxtReducepercent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtReducepercent.Leave
        TxtTotalreduce.Value = (TxtTotalamount.Value * TxtReducepercent.Value) / 100
        CalTax()
    End Sub

    ''' <summary>
    ''' CalTax derives tax, trade and total again from the grid summary, so a value typed here is
    ''' replaced when the box loses focus.
    ''' </summary>
    Private Sub TxtTotaltax_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotaltax.Leave
        CalTax()
    End Sub

    Private Sub TxtTotaltrade_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotaltrade.Leave
        CalTax()
    End Sub

    Private Sub TxtTotalreduce_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        CalTax()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only where it is attached with AddHandler.
    ''' </summary>
    Private Sub ComboTaxtype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        CalTax()
    End Sub

    ''' <summary>
    ''' The dialog returns its result in the shared myDataset. Clearing the tables afterwards makes
    ''' the next open start empty, so a cancelled dialog does not reload stale data.
    ''' </summary>
    Private Sub BtnLinkopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLinkopen.Click
        Dim FrmSeek As New Frm_seekopenstatus
        FrmSeek.Location = New Point(129, 101)
        FrmSeek.ShowDialog(Me)
        If myDataset.Tables.Count > 0 Then ' Pass data
            ClearPodetail()
            ShowLinkPO(myDataset)
        End If
        myDataset.Tables.Clear()
    End Sub

    ''' <summary>
    ''' Binds the grid to Podetail rows whose Docno is 'Blank'. Fill creates the table's columns
    ''' even when no row matches, so the grid keeps its layout while old detail lines are dropped.
    ''' </summary>
    Private Sub ClearPodetail()
        Dim loSql As String
        Dim ldTa As DataSet
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand

            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand

            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        loSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            loSql = "Select * From Podetail Where Docno='Blank'"
            Select Case myDatabasetype
                Case DatabaseType.Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(loSql, myConn)
                Case DatabaseType.SqlServer
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(loSql, myConn)
                Case DatabaseType.MySql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(loSql, myConn)
            End Select
            ldTa = New DataSet
            ldTa.Clear()
            ' Fill uses the connection already opened above and leaves it open, so it is closed
            ' explicitly afterwards.
            myAdapter.Fill(ldTa, "Podetail")
            GridControl.DataSource = ldTa.Tables("Podetail")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
