' Holds the purchase-order form's item-grid and document-number handlers. Adding an item fills a
' grid row with defaults, and removing one re-tags its linked Porefer rows, then either
' recalculates cost, item data and tax or zeroes every total. The auto-run button proposes the
' next document number from the Docno table, using whichever provider myDatabasetype selects.
' Leaving the number box, or picking from the search dialog, passes the number to ShowPo to load
' that order.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_po
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes default cells into the focused row: empty strings for text fields, 0.0 for money
    ''' fields, Quan 1.0, and Item set to the loop counter.
    ''' </summary>
    Private Sub AddPoItem()
        ' mChkLoop stays False while the cells are written and is set back to True after the loop.
        mChkLoop = False
        GridView.AddNewRow()
        For I As Integer = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), I)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
        Next
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        Dim I As Integer
        ' The removed row's Item number is the key for finding its linked Porefer rows.
        Dim myPoItem As Int32 = GridView.GetFocusedRowCellValue("Item")
        Dim ReadRow As DataRow
        If dsPorefer.Tables("Porefer").Rows.Count > 0 Then
            For I = 0 To dsPorefer.Tables("Porefer").Rows.Count - 1
                ' Matching Porefer rows are kept but get PoItem 9999, so they no longer match any
                ' item number the grid holds.
                If myPoItem = dsPorefer.Tables("Porefer").Rows(I)("PoItem") Then
                    ReadRow = dsPorefer.Tables("Porefer").Rows(I)
                    ReadRow.BeginEdit()
                    ReadRow("PoItem") = 9999
                    ReadRow.EndEdit()
                End If
            Next
        End If
        GridView.DeleteRow(GridView.FocusedRowHandle)
        ' With rows left, the totals are rebuilt in the order cost, item data, tax; an empty grid
        ' resets Porefer and zeroes every total box.
        If GridView.RowCount > 0 Then
            CalculateCost()
            Caldataitem()
            CalTax()
        Else
            SetPorefer()
            TxtReducepercent.Value = 0
            TxtTotalreduce.Value = 0
            TxtTotalamount.Value = 0
            TxtTotalall.Value = 0
            TxtTotaltax.Value = 0
            TxtTotaltrade.Value = 0
        End If
    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' Puts the title into Add mode and sets mChkrundoc to "Y" before asking for a new number.
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub

    Private Sub Rundoc()
        ' 0 picks OleDb, 1 SqlClient, 2 MySQL; any other value keeps the connection and command
        ' already held.
        If myDatabasetype = 0 Then
            myConn = New OleDbConnection
            myCmd = New OleDbCommand
        ElseIf myDatabasetype = 1 Then
            myConn = New SqlConnection
            myCmd = New SqlCommand
        ElseIf myDatabasetype = 2 Then
            myConn = New MySqlConnection
            myCmd = New MySqlCommand
        End If
        Dim mSql As String = ""
        Try
            With myConn
                'If connection open then close connection
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first Docno row is read, and HasRows is checked after that Read.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The number is the Podocref prefix followed by RunDigit of the counter plus one,
                ' so a Podocrun of 41 gives the prefix plus RunDigit(42). The counter itself is
                ' not written back here.
                TxtDocno.Text = mySqldr("Podocref") & myModule.RunDigit(mySqldr("Podocrun") + 1)
                myConn.Close()
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' An empty box loads nothing.
        If TxtDocno.Text.Length > 0 Then
            ShowPo(TxtDocno.Text)
        End If
    End Sub

    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim myfrm As New Frm_seekpo
        myfrm.Location = New Point(129, 101)
        ' The dialog is modal, and the chosen number comes back through
        ' myModule.myFormParameterStrA.
        myfrm.ShowDialog(Me)
        ' A blank or all-space result loads nothing.
        If Trim(myModule.myFormParameterStrA).Length > 0 Then
            ShowPo(myModule.myFormParameterStrA)
        End If
    End Sub
End Class
