' Looks up a person by code into three text boxes and reacts to grid cell edits. Code, location
' and serial-number edits trigger lookups; quantity edits recompute cut quantity, cost and tax;
' cost edits recompute the row sum and the form total. The methods share the form-level
' connection, command and reader objects. The mChkLoop flag gates the edit handler so the
' handler's own cell writes do not re-enter it.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar
Imports System.Runtime.InteropServices.Marshal
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.Utils
Imports DevExpress.XtraEditors


Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

    Private Sub ShowPersoncode(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub

        ' myDatabasetype selects the provider: 0 is OleDb, 1 is SQL Server and 2 is MySQL. Any
        ' other value leaves the existing connection and command objects in place.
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

        Dim mSelectCommand As String
        mSelectCommand = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds by position to "?", so the "@Personcode" name added below matters only
            ' to the SQL Server and MySQL providers.
            mSelectCommand = "Select * From Personcode Where Personcode=" & If(myDatabasetype = 0, "?", "@Personcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSelectCommand
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. When no row matches, the text boxes keep their
            ' previous values.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtPersoncode.Text = mySqldr!Personcode
                TxtPersontitle.Text = mySqldr!Persontitle
                TxtPersonname.Text = mySqldr!Personname

                mySqldr.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        Dim mCodeSt As String
        Dim mLocationSt As String
        Dim mSnSt As String
        Dim mQuanDe As Decimal
        Dim mStcutDe As Decimal
        Dim mCutquanDe As Decimal
        Dim mCostDe As Decimal
        Dim mQuanDe2 As Decimal
        Dim mSumcostDe As Decimal
        Dim mTotalcostDe As Decimal

        ' mChkLoop is cleared around programmatic cell writes, so the resulting CellValueChanged
        ' events return here immediately.
        If mChkLoop = False Then Exit Sub
        Select Case e.Column.Name
            Case "Stcode"
                mCodeSt = e.Value
                ' A code of "-", ignoring spaces, is skipped without a lookup.
                If Trim(mCodeSt) <> "-" Then
                    ShowSeekStcode(mCodeSt)
                End If
            Case "Locationmain"
                mLocationSt = e.Value
                ShowLocationfirst(mLocationSt)
            Case "SN"
                mSnSt = e.Value
                ShowStSN(mSnSt)
            Case "Quan"
                mQuanDe = e.Value
                If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                    ' Rows with SNtype "Y" allow a quantity of one. For example, entering 3 warns,
                    ' resets Quan to 1 and exits before any recalculation.
                    If mQuanDe > 1 Then
                        MessageBox.Show(mChkSNQuan, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        mChkLoop = False
                        GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
                        mChkLoop = True
                        Exit Sub
                    End If
                End If
                mStcutDe = GridView.GetFocusedRowCellValue("Stcut")
                mQuanDe = GridView.GetFocusedRowCellValue("Quan")
                ' Cut quantity is quantity times the per-unit cut value, e.g. Quan 4 with Stcut
                ' 2.5 gives Cutquan 10.
                mCutquanDe = mQuanDe * mStcutDe
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mCutquanDe)
                CalculateCost()
                CalTax()
            Case "Cost"
                mCostDe = GridView.GetFocusedRowCellValue("Cost")
                mQuanDe2 = GridView.GetFocusedRowCellValue("Quan")
                ' The row's Sumcost is unit cost times quantity, e.g. 12.50 × 4 gives 50.
                mSumcostDe = mCostDe * mQuanDe2
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mSumcostDe)

                ' The summary is refreshed first so the total copied into TxtTotalcost includes
                ' the Sumcost just written.
                GridView.UpdateTotalSummary()
                mTotalcostDe = Sumcost.SummaryItem.SummaryValue
                TxtTotalcost.Value = Sumcost.SummaryItem.SummaryValue
        End Select
    End Sub

End Class
