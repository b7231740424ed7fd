' Posts a stock cut for the row focused in GridView. When the row's cut flag is "Y", it lowers the
' quantity in one storage slot and recomputes the item's total quantity from all its slots. For
' serial-tracked items, it also marks the cut serial number as out of stock. Every statement
' reuses the shared command myCmd on myConn under the transaction myTr, so the caller must open
' that transaction first and commit or roll it back afterwards. The shared reader mySqldr is
' closed before each later command because a MySQL connection serves only one open reader at a
' time.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Drawing.Printing
Imports Infragistics.Win
Imports Microsoft.VisualBasic.CallType
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip
Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

    Private Sub Cutstock()
        Dim mySQL As String
        Dim iQuantity As Decimal
        Dim mLayer As Object, mBox As Object, mChannel As Object
        Dim Stcode As Object, Cuttype As Object, Locationmain As Object, Cutquan As Decimal
        Dim SNtype As String, SN As String
        ' All values come from the focused row, so a row must be focused and carry these columns;
        ' location, layer, box and channel together identify one storage slot.
        Cuttype = GridView.GetFocusedRowCellValue("Cuttype")
        Stcode = GridView.GetFocusedRowCellValue("Stcode")
        Locationmain = GridView.GetFocusedRowCellValue("Locationmain")
        mLayer = GridView.GetFocusedRowCellValue("Layer")
        mBox = GridView.GetFocusedRowCellValue("Box")
        mChannel = GridView.GetFocusedRowCellValue("Channel")
        SNtype = GridView.GetFocusedRowCellValue("SNtype")
        SN = GridView.GetFocusedRowCellValue("SN")
        Cutquan = GridView.GetFocusedRowCellValue("Cutquan")
        ' Only rows flagged "Y" change stock; any other value skips all the updates below.
        If Cuttype <> "Y" Then
        Else
            '扣庫存量
            mySQL = "Update Stcodelocation Set Locationquan=Locationquan-@Cutquan Where Stcode=@Stcode "
            ' Example: with Locationquan 10 and Cutquan 3, the matched slot becomes 7. If no slot
            ' matches all five keys, no row changes and no error is raised.
            mySQL = mySQL + " AND Locationcode=@Locationcode And StLayer=@Layer And StBox=@Box And StChannel=@Channel "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Cutquan", Cutquan)
                .Parameters.AddWithValue("@Stcode", Convert.ToString(Stcode))
                .Parameters.AddWithValue("@Locationcode", Convert.ToString(Locationmain))
                .Parameters.AddWithValue("@Layer", Convert.ToString(mLayer))
                .Parameters.AddWithValue("@Box", Convert.ToString(mBox))
                .Parameters.AddWithValue("@Channel", Convert.ToString(mChannel))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' Totals the item across every location, including the slot just lowered, since it
            ' runs in the same transaction. Example: slots holding 7 and 5 give 12, which becomes
            ' Stquan.
            mySQL = "Select Sum(Locationquan) as Locationquans From Stcodelocation Where  Stcode=@Stcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", Convert.ToString(Stcode))
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            mySqldr.Read()
            ' SUM without GROUP BY yields one row, which is NULL when the item has no slots, so
            ' that case stores 0 in Stquan.
            If mySqldr.HasRows = True Then
                If IsDBNull(mySqldr.Item("Locationquans")) = True Then
                    iQuantity = 0
                Else
                    iQuantity = mySqldr.Item("Locationquans")
                End If
                ' The reader must be closed before the next command can run on the same
                ' connection.
                mySqldr.Close()
                mySQL = "Update Stcodemain Set Stquan=@Stquan Where Stcode=@Stcode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stquan", iQuantity)
                    .Parameters.AddWithValue("@Stcode", Convert.ToString(Stcode))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            Else
                mySqldr.Close()
            End If
            ' Serial-tracked items also flag the exact serial at the same slot with status 'N'.
            If SNtype = "Y" Then
                mySQL = "Update StcodeSN Set SNStatus ='N'  Where Stcode=@Stcode "
                mySQL = mySQL + " And Locationcode=@Locationcode And SN=@SN And "
                mySQL = mySQL + "SNLayer=@Layer And SNBox=@Box And SNChannel=@Channel "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stcode", Convert.ToString(Stcode))
                    .Parameters.AddWithValue("@Locationcode", Convert.ToString(Locationmain))
                    ' A Nothing serial number is sent as an empty string.
                    .Parameters.AddWithValue("@SN", If(SN, ""))
                    .Parameters.AddWithValue("@Layer", Convert.ToString(mLayer))
                    .Parameters.AddWithValue("@Box", Convert.ToString(mBox))
                    .Parameters.AddWithValue("@Channel", Convert.ToString(mChannel))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            End If
            mySqldr.Close()
        End If
    End Sub
End Class
