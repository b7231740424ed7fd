' Works out the unit cost of the focused row in the adjustment grid and writes the derived
' quantity, cost and totals back into that row. Quantity times Stcut gives Cutquan. For an
' incoming quantity, the Costtype cell picks either the standard cost from View_stcount or the
' average received cost from View_recv, each scaled by Stcut; every other case gives zero. Cost
' and price are then multiplied by the quantity, the grid totals are refreshed and the Sumcost
' total goes to TxtTotalcost.
Imports DevExpress.XtraEditors.Controls
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

Partial Public Class Frm_adjust
    Inherits System.Windows.Forms.Form

#Region "Function"

    '@ คำนวณราคาต้นทุนแต่ละรายการ
    Private Sub CalculateCost()
        ' mChkLoop stays False while the row is rewritten and is set back to True at the end and
        ' again in Finally, so it is True after every outcome.
        mChkLoop = False
        ' The provider comes from myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is MySQL.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim Cost As Decimal
        Dim Costtype As String
        Dim Sumcost, Sumprice As Decimal
        Dim Price As Decimal
        Dim Stitem As Integer
        Dim Cutquan, Quan As Decimal
        Dim Stcode, Cuttype As String
        Dim SqlStr As String
        Dim ds As DataSet
        Dim oleDr As OleDb.OleDbDataReader
        Dim sqlDr As SqlClient.SqlDataReader
        Dim myDr As MySqlDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Quan = GridView.GetFocusedRowCellValue("Quan")
            Dim Stcut As Decimal = GridView.GetFocusedRowCellValue("Stcut")
            ' Example: Quan 4 with Stcut 12 gives Cutquan 48.
            Cutquan = (Quan) * (Stcut)
            'รับ/จ่าย = Rectype 
            'ใน Content_stock รับเข้า Addquan > o
            'ใน Content_stock จ่ายออก Addquan < o
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), Cutquan)


            ' Only a positive quantity gets a looked-up cost; a zero or negative quantity falls to
            ' the Else branch with cost 0.
            If Quan > 0 Then 'เป็นรับเพิ่มจำนวน

                Stcode = GridView.GetFocusedRowCellValue("Stcode")
                Stitem = GridView.GetFocusedRowCellValue("Stitem")
                Costtype = GridView.GetFocusedRowCellValue("Costtype")
                Cuttype = GridView.GetFocusedRowCellValue("Cuttype")

                ' OleDb binds by position with "?", so the parameter added below still fills its
                ' only placeholder; the other providers match it by the name @Stcode.
                Dim StcodeParam As String = If(myDatabasetype = 0, "?", "@Stcode")

                'รับ/จ่าย = Rectype 
                'ใน Content_stock รับเข้า Addquan > o
                'ใน Content_stock จ่ายออก Addquan < o

                If Costtype = "1" Then 'เปลี่ยนจำนวน

                    SqlStr = "Select  *  From View_stcount  Where Stcode=" & StcodeParam & " "
                    ' Stitem is joined into the SQL text as an integer rather than passed as a
                    ' parameter.
                    SqlStr &= " And Stitem=" & Stitem
                    With myConn
                        ' Each lookup closes and reopens the shared connection before running its
                        ' reader.
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SqlStr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", Stcode)
                        mySqldr = .ExecuteReader
                    End With

                    ' With no matching row, HasRows is False and Cost keeps its default of 0.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Try
                            ' Example: Stdcost 1.5 with Stcut 6 gives Cost 9; a null Stdcost
                            ' throws and the catch sets Cost to 0.
                            Cost = Stcut * mySqldr.Item("Stdcost") '@ คำนวณเป็นต้นทุน การสั่งซื้อจริง
                        Catch ex As Exception
                            Cost = 0
                        End Try
                    End If
                    mySqldr.Close()
                End If

                If Costtype = "2" Then
                    ' Example: receipts of 100 for 10 units and 50 for 5 units give an average of
                    ' 10; only rows dated from myDatebegin up to now with Buystatus other than '3'
                    ' count.
                    SqlStr = "Select (Sum(Amount)/Sum(Addquan) ) as Costs  From View_recv Where Stcode=" & StcodeParam
                    SqlStr &= " And Days Between " & SeekDate(myDatebegin) & " And " & SeekDate(Date.Now)
                    SqlStr &= " And Buystatus<>'3' "
                    'ต้นทุนเฉลี่ยรับ ที่ผ่านๆมา
                    With myConn
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SqlStr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", Stcode)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Try
                            ' When no receipts match, Costs is null, so the multiplication throws
                            ' and Cost becomes 0.
                            Cost = Stcut * mySqldr.Item("Costs") 'Cost ราคาเฉลี่ยรวมในสตอก,Costs ราคาเฉลี่ยที่ผ่านมา
                        Catch ex As Exception
                            Cost = 0
                        End Try
                    End If
                    mySqldr.Close() 'ต้นทุนเฉลี่ยรับ ที่ผ่านมา                
                End If
                ' Costtype 3, like any value other than 1 or 2, leaves Cost at 0.
                If Costtype = "3" Then Cost = 0

            Else 'เป็นกรณีเลือกจ่ายจาก
                Cost = 0
            End If

            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), Cost)
            ' Cost already includes Stcut, so with Stcut 12, Stdcost 2.5 and Quan 4 the cost is
            ' 30 and Sumcost is 120.
            Sumcost = Cost * Quan

            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), Sumcost)
            Price = GridView.GetFocusedRowCellValue("Price")
            Sumprice = Price * Quan
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), Sumprice)
            GridView.UpdateTotalSummary()
            ' Me.Sumcost is the grid's Sumcost column, not the local variable; UpdateTotalSummary
            ' must run first so its total includes this row.
            TxtTotalcost.Value = Me.Sumcost.SummaryItem.SummaryValue
            mChkLoop = True
            myConn.Close()
        Catch ex As Exception
            ' Cells written before a failure keep their new values.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If mySqldr IsNot Nothing Then mySqldr.Close()
            If myConn IsNot Nothing Then myConn.Close()
            mChkLoop = True
        End Try
    End Sub

#End Region
End Class
