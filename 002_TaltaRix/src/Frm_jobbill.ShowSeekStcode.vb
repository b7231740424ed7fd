' Fills the focused row of the bill grid from a stock code and keeps the bill totals in step with
' grid and header edits. ShowSeekStcode opens the shared connection, reads the item from
' View_stlocationcount, and writes its fields into the focused row. For serial-tracked items it
' also reads View_stsn for the first available serial number. The mChkLoop flag is turned off
' while it writes cells, so GridView_CellValueChanged does not react to its own writes. Each edit
' handler then calls CalTempall, CalculateCost and CalTaxPaytype, in the order each one shows.
Imports System
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils.Menu

Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    'Process
    Private Sub ShowSeekStcode(ByVal SeekCode As String)
        ' Picks the command class that matches the configured provider, so the same
        ' CreateParameter and ExecuteReader calls below work on Access, SQL Server or MySQL.
        Select Case myDatabasetype
            Case DatabaseType.Access
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myCmd = New MySqlCommand
        End Select

        Dim mySqlStr As String
        Dim myOleDr As OleDbDataReader
        Dim mySqlClientDr As SqlDataReader
        Dim myMySqlDr As MySqlDataReader
        Dim xArPricetype As String
        Dim xPriceA As Decimal
        Dim xPriceB As Decimal
        Dim xPriceC As Decimal
        Dim xPriceD As Decimal
        Dim xPriceE As Decimal
        Dim xParamName As String
        Dim xParam As Object

        Try
            ' An empty code does nothing; the Finally block still runs on this exit and sets
            ' mChkLoop back to True.
            If SeekCode.Length = 0 Then Exit Sub
            ' Cell writes below raise CellValueChanged, and the handler exits while this flag is
            ' False, so the lookup never re-enters itself.
            mChkLoop = False
            With myConn
                ' The shared connection is closed if it is left open, then reopened with the
                ' current connection string, so each lookup starts from a fresh open state.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Access (OleDb) takes a positional "?" placeholder and binds parameters by order,
            ' while the other providers match the named @Stcode. The parameter is therefore always
            ' named @Stcode.
            If myDatabasetype = DatabaseType.Access Then xParamName = "?" Else xParamName = "@Stcode"
            mySqlStr = "Select * From View_stlocationcount Where Stcode=" & xParamName
            mySqlStr &= " And  Stitem=1"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Parameters.Clear()
                xParam = .CreateParameter()
                xParam.ParameterName = "@Stcode"
                xParam.Value = SeekCode
                .Parameters.Add(xParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used; HasRows reports whether the query returned
            ' anything at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' For Sttype "1" the user is asked with a Yes/No box. On No the code cell is set
                ' to "-", which the change handler ignores, and nothing else in the row is filled.
                If mySqldr.Item("Sttype") = "1" Then
                    If MessageBox.Show("ชนิดสินค้าไม่ใช่บริการ ต้องการเพิ่มข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "-")
                        mySqldr.Close()
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                ''Set Pricetype
                xPriceA = mySqldr.Item("PriceA")
                xPriceB = mySqldr.Item("PriceB")
                xPriceC = mySqldr.Item("PriceC")
                xPriceD = mySqldr.Item("PriceD")
                xPriceE = mySqldr.Item("PriceE")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))

                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))

                ' A new line starts with quantity 1, and Cutquan is taken straight from the item's
                ' Stcut value.
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CDec(mySqldr.Item("Stcut")))
                ' The first character of the price-type combo picks one of five price columns. For
                ' example, text starting with "C" gives PriceC, and any other letter, or an empty
                ' combo, falls back to PriceA.
                xArPricetype = Mid(ComboArpricetype.Text, 1, 1)
                If xArPricetype = "B" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), xPriceB)
                ElseIf xArPricetype = "C" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), xPriceC)
                ElseIf xArPricetype = "D" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), xPriceD)
                ElseIf xArPricetype = "E" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), xPriceE)
                Else
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), xPriceA)
                End If
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationmain"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), mySqldr.Item("Sttype"))

                ' For serial-tracked items the first reader is closed before a second query runs
                ' on the same connection. The second query returns available serials ordered by
                ' SN, and the lowest one fills SN. Its Locationcode replaces the Locationmain set
                ' above, and both are blanked if none are available.
                If mySqldr.Item("SNtype") = "Y" Then
                    'Show SN
                    mySqldr.Close()
                    mySqlStr = "Select  *  From View_stsn  WHERE   Stcode=" & xParamName & " "
                    mySqlStr &= " And SNStatus='Y'"
                    mySqlStr &= " Order by SN"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlStr
                        .Connection = myConn
                        .Parameters.Clear()
                        xParam = .CreateParameter()
                        xParam.ParameterName = "@Stcode"
                        xParam.Value = SeekCode
                        .Parameters.Add(xParam)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                    Else
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                    End If
                End If
            Else
                ' When no item matches, the row is reset to empty text or zero, so no values are
                ' left over from a previous item.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)

                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            End If
            ' The flag is restored before recalculation, so the totals routines run with the
            ' handler active again.
            mChkLoop = True
            CalTempall()

            CalculateCost()
            CalTaxPaytype()
            myConn.Close()
        Catch ex As Exception
            ' Any failure shows the prefix mErrorMsg plus the exception text and closes the
            ' connection. The row keeps whatever cells were already written.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub
    Private Sub GridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        Dim mySeekCode As String
        Dim xReduceitem As Decimal
        Dim xReduceitempercent As Decimal
        Dim xSumcost As Decimal

        ' Ignores changes made while ShowSeekStcode is filling the row.
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "Stcode" Then
            mySeekCode = Convert.ToString(e.Value)
            ' "-" marks a line the user declined, so a lookup is skipped for it. After the lookup,
            ' CalTempall and CalTaxPaytype run once more here.
            If Trim(mySeekCode) <> "-" Then
                ShowSeekStcode(mySeekCode)
                CalTempall()

                CalTaxPaytype()
            End If
        End If
        ' Quantity, price and line-discount edits each recompute in the same order: CalTempall,
        ' then CalculateCost, then CalTaxPaytype.
        If e.Column.Name = "Quan" Then
            CalTempall()
            CalculateCost()
            CalTaxPaytype()
        End If
        If e.Column.Name = "Price" Then
            CalTempall()
            CalculateCost()
            CalTaxPaytype()
        End If

        If e.Column.Name = "Reduceitempercent" Then
            ' The line discount amount is derived from the percentage of Sumcost. For example,
            ' Sumcost 500 at 10 percent gives Reduceitem 50. Writing that cell can raise this
            ' event again for Reduceitem, which recalculates as well.
            xReduceitempercent = GridView.GetFocusedRowCellValue("Reduceitempercent")
            xSumcost = GridView.GetFocusedRowCellValue("Sumcost")
            xReduceitem = (xSumcost * xReduceitempercent) / 100
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), xReduceitem)

            CalTempall()
            CalculateCost()
            CalTaxPaytype()
        End If

        If e.Column.Name = "Reduceitem" Then
            CalTempall()
            CalculateCost()
            CalTaxPaytype()
        End If

    End Sub
    Private Sub ComboTaxtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTaxtype.SelectedIndexChanged
        ' A tax type whose text starts with "3" gets document types 7 to 9, and any other gets 1
        ' to 6. The list is cleared first, so switching back and forth never duplicates entries.
        ' The first entry is then selected.
        If Mid(ComboTaxtype.Text, 1, 1) <> "3" Then
            ComboDoctype.Items.Clear()
            ComboDoctype.Items.Add(mDesbill1)
            ComboDoctype.Items.Add(mDesbill2)
            ComboDoctype.Items.Add(mDesbill3)
            ComboDoctype.Items.Add(mDesbill4)
            ComboDoctype.Items.Add(mDesbill5)
            ComboDoctype.Items.Add(mDesbill6)
            ComboDoctype.SelectedIndex = 0
        Else
            ComboDoctype.Items.Clear()
            ComboDoctype.Items.Add(mDesbill7)
            ComboDoctype.Items.Add(mDesbill8)
            ComboDoctype.Items.Add(mDesbill9)
            ComboDoctype.SelectedIndex = 0
        End If
        CalTaxPaytype()
    End Sub
    Private Sub TxtReducepercent_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtReducepercent.Leave
        ' The bill discount is computed when this box loses focus with a percentage set, so 0
        ' keeps a typed discount. For example, a total of 2000 at 5 percent gives 100.
        If TxtReducepercent.Value > 0 Then
            TxtTotalreduce.Value = (TxtTotalamount.Value * TxtReducepercent.Value) / 100
        End If

        CalTaxPaytype()
    End Sub


    ''' <summary>
    ''' Leaving the tax-rate or discount-amount box recomputes tax and payment figures with the
    ''' edited value.
    ''' </summary>
    Private Sub TxtTaxrate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTaxrate.Leave
        CalTaxPaytype()
    End Sub

    Private Sub TxtTotalreduce_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        CalTaxPaytype()
    End Sub


End Class
