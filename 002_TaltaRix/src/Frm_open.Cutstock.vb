' Deducts a cut quantity from stock for the row focused in GridView, running every statement on
' the shared myCmd inside the transaction myTr on myConn. Only rows whose Cuttype is "Y" change
' anything. For those it lowers the quantity at one storage slot, then resets the item's total in
' Stcodemain to the sum over all its locations. For serial-tracked items it also sets the matching
' serial's status to 'N'. myConn and myTr must be open before the call, and nothing here commits.
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    Private Sub Cutstock()
        Dim Cuttype, Stcode, Locationmain, Layer, Box, Channel As Object, SNtype, SN As String
        Dim Cutquan, Locationquan As Decimal

        Cuttype = GridView.GetFocusedRowCellValue("Cuttype")
        Stcode = GridView.GetFocusedRowCellValue("Stcode")
        Locationmain = GridView.GetFocusedRowCellValue("Locationmain")
        Layer = GridView.GetFocusedRowCellValue("Layer")
        Box = GridView.GetFocusedRowCellValue("Box")
        Channel = GridView.GetFocusedRowCellValue("Channel")
        SNtype = Convert.ToString(GridView.GetFocusedRowCellValue("SNtype"))
        SN = Convert.ToString(GridView.GetFocusedRowCellValue("SN"))

        ' The grid value is converted implicitly to Decimal because Cutquan is declared Decimal.
        Cutquan = GridView.GetFocusedRowCellValue("Cutquan")
        ' Update Stcodelocation
        If Cuttype <> "Y" Then
        Else
            ' The row values are Object, so the "Y" test above is a late-bound comparison. Any
            ' other Cuttype skips every update.
            Dim S As String = ""
            ' Subtracts from exactly one slot, keyed by location, layer, box and channel. For
            ' example, 10 on hand with a cut of 3 leaves 7. If no row matches, nothing changes and
            ' no error is raised.
            S = "Update Stcodelocation Set Locationquan=Locationquan-@Cutquan Where Stcode=@Stcode "
            S = S & " AND Locationcode=@Locationcode And StLayer=@Layer And StBox=@Box And StChannel=@Channel "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = S
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Cutquan", Cutquan)
                .Parameters.AddWithValue("@Stcode", Convert.ToString(Stcode))
                .Parameters.AddWithValue("@Locationcode", Convert.ToString(Locationmain))
                .Parameters.AddWithValue("@Layer", Convert.ToString(Layer))
                .Parameters.AddWithValue("@Box", Convert.ToString(Box))
                .Parameters.AddWithValue("@Channel", Convert.ToString(Channel))
                .ExecuteNonQuery()
            End With
            '----Update Stcodemain.Stquan
            S = "Select Sum(Locationquan) as Locationquans From Stcodelocation Where  Stcode=@Stcode "
            ' The total is rebuilt from all locations rather than reduced by Cutquan, so Stquan
            ' always equals the location sum. Because the query runs in myTr, it sees the update
            ' just made. For example, slots holding 7 and 5 give an Stquan of 12.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = S
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", Convert.ToString(Stcode))
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' SUM over no matching rows returns one row holding NULL, which is stored as 0.
                If IsDBNull(mySqldr.Item("Locationquans")) Then
                    Locationquan = 0
                Else
                    Locationquan = mySqldr.Item("Locationquans")
                End If
                ' The reader must be closed before myCmd runs another statement on the same
                ' connection.
                mySqldr.Close()
                S = "Update Stcodemain Set Stquan=@Stquan Where Stcode=@Stcode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = S
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stquan", Locationquan)
                    .Parameters.AddWithValue("@Stcode", Convert.ToString(Stcode))
                    .ExecuteNonQuery()
                End With
            Else
                mySqldr.Close()
            End If

            ' Only the single serial at this exact slot is flagged.
            If SNtype = "Y" Then
                S = "Update StcodeSN Set SNStatus ='N'  Where Stcode=@Stcode "
                S = S & " And Locationcode=@Locationcode And SN=@SN And "
                S = S & "SNLayer=@Layer And SNBox=@Box And SNChannel=@Channel "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = S
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stcode", Convert.ToString(Stcode))
                    .Parameters.AddWithValue("@Locationcode", Convert.ToString(Locationmain))
                    .Parameters.AddWithValue("@SN", Convert.ToString(SN))
                    .Parameters.AddWithValue("@Layer", Convert.ToString(Layer))
                    .Parameters.AddWithValue("@Box", Convert.ToString(Box))
                    .Parameters.AddWithValue("@Channel", Convert.ToString(Channel))
                    .ExecuteNonQuery()
                End With

            End If
            ' Parameters are cleared so the next user of the shared myCmd starts empty.
            myCmd.Parameters.Clear()
            mySqldr.Close()
        End If
    End Sub
End Class
