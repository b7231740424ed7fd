' Loads the stock rows from View_open that are still open for the chosen keeper into a new
' adjustment-detail grid. For each row it works out how much quantity is still unadjusted and what
' that quantity costs, then keeps row and grand totals current as the user edits. AddDataOpen runs
' every query on the shared myConn, myCmd and myAdapter objects, choosing the OleDb, SQL Server or
' MySQL classes by myDatabasetype, and binds the built table to GridControl. The mChkLoop flag
' links the load and the edit handler: the load sets it False, so GridView_CellValueChanged does
' nothing until loading finishes and sets it True again.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data
Imports Microsoft.VisualBasic.PowerPacks
Partial Public Class Frm_adjust
    Inherits Form

    ''' <summary>
    ''' Builds one Adjustdetail row per View_open row. Each row gets the remaining quantity,
    ''' Addquan, unit cost and the cost and price totals. The rows are bound to the grid and the
    ''' total-cost box is refreshed.
    ''' </summary>
    Private Sub AddDataOpen()
        Dim I As Integer
        Dim mAddquan As Decimal = 0
        mChkLoop = False
        ' Only values 0, 1 and 2 create new objects. Any other myDatabasetype leaves myConn and
        ' myCmd as they already were.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        ' The Adjustdetail result is the table the new rows are built from (mDt.NewRow) and later
        ' bound to the grid, so the rows take its columns.
        Dim mSqlc As String = "Select * From Adjustdetail Where Docno='Blank'"
        Dim mDs As DataSet
        Dim mDss As DataSet
        Dim mDt As DataTable
        Dim mDts As DataTable
        Dim mDrr As OleDb.OleDbDataReader
        Dim mDrr1 As SqlClient.SqlDataReader
        Dim mDrr2 As MySqlClient.MySqlDataReader
        Dim mStcut, mCost, mQuan As Decimal
        Dim Dr As DataRow
        Dim mCosttype, mCuttype, mStcode As String
        Dim mStitem As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlc, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlc, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSqlc, myConn)

            End Select
            mDs = New DataSet
            mDs.Clear()
            myAdapter.Fill(mDs, "Adjustdetail")
            mDt = mDs.Tables("Adjustdetail")
            ' Keeptype is matched on the first character of the combo text. Index 0 narrows by
            ' person code, index 1 by car code, and any other index adds no keeper filter. Quotes
            ' in the typed codes are doubled before they go into the SQL.
            mSqlc = "Select * From View_open Where Keeptype='" & Mid(ComboKeeptype.Text, 1, 1) & "' "
            mSqlc &= " And Stockstatus='Y' "
            If ComboKeeptype.SelectedIndex = 0 Then
                mSqlc &= " And Personcode='" & Replace(TxtPersoncode.Text, "'", "''") & "' "
            ElseIf ComboKeeptype.SelectedIndex = 1 Then
                mSqlc &= " And Carcode='" & Replace(TxtCarcode.Text, "'", "''") & "' "
            End If
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlc, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlc, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSqlc, myConn)

            End Select
            mDss = New DataSet
            mDss.Clear()
            myAdapter.Fill(mDss, "View_open")
            mDts = mDss.Tables("View_open")
            For I = 0 To mDts.Rows.Count - 1
                Dr = mDt.NewRow
                ' Item numbers run 1, 2, 3… in View_open order. Refdoc and RefID keep the link to
                ' the source line, which the Sum query below uses to find earlier adjustments
                ' against it.
                Dr("Item") = I + 1
                Dr("Refdoc") = mDts.Rows(I)("Docno")
                Dr("RefID") = mDts.Rows(I)("Item")
                Dr("Causecode") = "RP"
                Dr("JobNo") = mDts.Rows(I)("JobNo")
                Dr("Stcode") = mDts.Rows(I)("Stcode")
                Dr("Stdes") = mDts.Rows(I)("Stdes")
                Dr("Stitem") = mDts.Rows(I)("Stitem")
                Dr("Stcount") = mDts.Rows(I)("Stcount")
                Dr("Locationmain") = mDts.Rows(I)("Locationmain")
                Dr("Stcut") = mDts.Rows(I)("Stcut")
                Dr("Layer") = mDts.Rows(I)("Layer")
                Dr("Box") = mDts.Rows(I)("Box")
                Dr("Channel") = mDts.Rows(I)("Channel")
                Dr("Cuttype") = mDts.Rows(I)("Cuttype")
                Dr("Costtype") = mDts.Rows(I)("Costtype")
                Dr("SNtype") = mDts.Rows(I)("SNtype")
                Dr("SN") = mDts.Rows(I)("SN")
                ' Totals the Quan already recorded in Adjustdetail against this same source
                ' document and line, stock code and slot (main location, layer, box, channel).
                mSqlc = "Select  Sum(Quan) As Quans  From Adjustdetail  Where Refdoc='" & Replace(mDts.Rows(I)("Docno").ToString(), "'", "''") & "' "
                mSqlc &= " And Stcode='" & Replace(mDts.Rows(I)("Stcode").ToString(), "'", "''") & "' "
                mSqlc &= " And Locationmain='" & Replace(mDts.Rows(I)("Locationmain").ToString(), "'", "''") & "' "
                mSqlc &= " And Layer='" & Replace(mDts.Rows(I)("Layer").ToString(), "'", "''") & "' "
                mSqlc &= " And Box='" & Replace(mDts.Rows(I)("Box").ToString(), "'", "''") & "' "
                mSqlc &= " And Channel='" & Replace(mDts.Rows(I)("Channel").ToString(), "'", "''") & "' "
                mSqlc &= " And RefID=" & mDts.Rows(I)("Item") & " "
                ' The connection is closed and reopened before every reader, so each query starts
                ' on a freshly opened connection whatever the previous step left.
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlc
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                ' mAddquan is declared outside the loop and is only set when the reader reports
                ' rows. When no earlier adjustments exist, Sum returns NULL, which becomes 0.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    If Not IsDBNull(mySqldr.Item("Quans")) Then
                        mAddquan = mySqldr.Item("Quans")
                    Else
                        mAddquan = 0
                    End If
                End If
                mySqldr.Close()
                ' Remaining quantity is the open Quan minus what is already adjusted. For example,
                ' open 10 with 4 adjusted gives 6; with Stcut 12, Addquan is 6 × 12 = 72.
                mQuan = mDts.Rows(I)("Quan") - mAddquan
                Dr("Quan") = mQuan
                Dr("Addquan") = (mDts.Rows(I)("Stcut") * mQuan)
                mCost = 0
                mStcut = mDts.Rows(I)("Stcut")
                ' A cost lookup runs only when some quantity remains. Zero or negative remainders
                ' get cost 0. Cost types other than "1", "2" and "3" also stay at 0.
                If mQuan > 0 Then
                    mStcode = mDts.Rows(I)("Stcode")
                    mStitem = mDts.Rows(I)("Stitem")
                    mCosttype = mDts.Rows(I)("Costtype")
                    mCuttype = mDts.Rows(I)("Cuttype")
                    If mCosttype = "1" Then     'หาจาก ต้นทุนเฉลี่ย
                        mSqlc = "Select  *  From View_stcount  Where Stcode='" & Replace(mStcode, "'", "''") & "'"
                        mSqlc &= " And Stitem=" & mStitem
                        With myConn
                            If .State = ConnectionState.Open Then .Close()
                            .ConnectionString = myStrConn
                            .Open()
                        End With
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSqlc
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            Try
                                ' The unit cost scales the standard cost by Stcut, so Stdcost 5
                                ' with Stcut 12 gives 60. Any failure reading or multiplying, such
                                ' as a NULL Stdcost, falls back to 0.
                                mCost = mStcut * mySqldr.Item("Stdcost")
                            Catch
                                mCost = 0
                            End Try
                        End If
                        mySqldr.Close()
                    End If
                    If mCosttype = "2" Then     'หาจาก ต้นทุนการซื้อล่าสุด
                        ' Computes Amount per Addquan over receipts from myDatebegin to today,
                        ' skipping Buystatus '3'. For example, Amount 600 over Addquan 120 gives
                        ' 5, and with Stcut 12 that is 60. No matching receipts give a NULL, which
                        ' the Catch turns into 0.
                        mSqlc = "Select (Sum(Amount)/Sum(Addquan) ) as Costs  From View_recv Where Stcode='" & Replace(mStcode, "'", "''") & "'"
                        mSqlc = mSqlc & " And Days Between " & SeekDate(myDatebegin) & " And " & SeekDate(Date.Now())
                        mSqlc = mSqlc & " And Buystatus<>'3' "
                        With myConn
                            If .State = ConnectionState.Open Then .Close()
                            .ConnectionString = myStrConn
                            .Open()
                        End With
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSqlc
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            Try
                                mCost = mStcut * mySqldr.Item("Costs")
                            Catch
                                mCost = 0
                            End Try
                        End If
                        mySqldr.Close()
                    End If
                    If mCosttype = "3" Then     'Lot
                        mCost = 0
                    End If
                Else
                    mCost = 0
                End If
                Dr("Cost") = mCost
                Dr("Price") = mDts.Rows(I)("Price")
                ' Both totals use the remaining quantity, not the original open quantity. With
                ' cost 60 and 6 remaining, Sumcost is 360.
                Dr("Sumcost") = mCost * mQuan
                Dr("Sumprice") = mDts.Rows(I)("Price") * mQuan
                mDt.Rows.Add(Dr)
            Next
            myConn.Close()
            ' The grid only sees the rows once the whole loop has finished. The Sumcost footer
            ' summary is then recomputed before it is copied into TxtTotalcost.
            GridControl.DataSource = mDs.Tables("Adjustdetail")
            GridView.UpdateTotalSummary()
            TxtTotalcost.Value = Sumcost.SummaryItem.SummaryValue
            ' This is reached only when the load succeeds. After an exception, the catch below
            ' turns recalculation back on as well.
            mChkLoop = True
        Catch ex As Exception
            ' Any exception in the queries or row building lands here. Rows added before the
            ' failure stay in mDt but are not bound to the grid.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            mChkLoop = True
        End Try
    End Sub

    Private Sub GridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        Dim mQuan, mStcut, mCost, mSumcost, mAddquan As Decimal
        ' Skips all recalculation while AddDataOpen is still filling rows.
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "Quan" Then
            mQuan = e.Value
            mStcut = GridView.GetFocusedRowCellValue("Stcut")
            mQuan = GridView.GetFocusedRowCellValue("Quan")
            ' Addquan is always the focused row's Quan times its Stcut. For example, 3 × 12 = 36.
            ' CalculateCost then runs for the changed quantity.
            mAddquan = mQuan * mStcut
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), mAddquan)
            CalculateCost()
        End If
        If e.Column.Name = "Cost" Then
            mCost = e.Value
            mQuan = GridView.GetFocusedRowCellValue("Quan")
            mSumcost = 0
            ' Sumcost is rebuilt from the edited unit cost and the row's current Quan. The footer
            ' summary and TxtTotalcost are then refreshed so the grand total matches.
            mSumcost = mCost * mQuan
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mSumcost)
            GridView.UpdateTotalSummary()
            TxtTotalcost.Value = Sumcost.SummaryItem.SummaryValue

        End If
    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' KeyPreview is off while the grid has focus, so keys go to the grid first, and it is
        ' turned back on when focus leaves.
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' Puts the caption into Add mode and sets mChkrundoc to "Y" before Rundoc runs.
        Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub

End Class
