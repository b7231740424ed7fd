' Deducts a consumed quantity of a tool from stock, taking its inputs from the grid's focused row.
' Every statement runs on the shared myCmd, myConn and myTr, so all changes belong to the caller's
' transaction; the caller must open myConn and start myTr first. The routine subtracts the
' quantity at one location, re-sums all locations into the tool's main total, and for
' serial-tracked tools sets that serial's status to 'N'.
Partial Public Class Frm_opentool
    Inherits System.Windows.Forms.Form

    '***************Product Comsume  begin*****************
    Private Sub Cutstock()
        Dim Cutquans As Decimal

        Dim Cuttype As Object = GridView.GetFocusedRowCellValue("Cuttype")

        Dim Itemcode, Locationcode As Object
        Dim Toolsntype, Ssn As String
        Itemcode = GridView.GetFocusedRowCellValue("Toolcode")
        Locationcode = GridView.GetFocusedRowCellValue("Locationmain")
        Toolsntype = CStr(GridView.GetFocusedRowCellValue("Toolsntype"))
        Ssn = CStr(GridView.GetFocusedRowCellValue("SN"))
        Cutquans = CDec(GridView.GetFocusedRowCellValue("Cutquan"))
        Dim strCmd As String
        Dim Qty As Decimal


        ' Only rows whose Cuttype is "Y" change stock; any other value returns before any database
        ' update.
        If Cuttype <> "Y" Then
            Exit Sub
        End If

        ' The subtraction happens in SQL against the stored value, so the new quantity is never
        ' computed in the client.
        strCmd = "Update Toolcodelocation Set Locationquan=Locationquan-@Cutquan"
        strCmd = strCmd & " Where Toolcode=@Toolcode "
        strCmd = strCmd & " AND Locationcode=@Locationcode "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = strCmd
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Cutquan", Cutquans)
            .Parameters.AddWithValue("@Toolcode", Itemcode)
            .Parameters.AddWithValue("@Locationcode", Locationcode)
            .ExecuteNonQuery()
        End With

        ' The total covers every location of the tool. For example, locations left holding 5 and 3
        ' after the cut give 8.
        strCmd = "Select Sum(Locationquan) as Locationquans From Toolcodelocation Where  Toolcode=@Toolcode "

        With myCmd
            .CommandType = CommandType.Text
            .CommandText = strCmd
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Toolcode", Itemcode)
            mySqldr = .ExecuteReader
        End With

        mySqldr.Read()

        ' An aggregate SUM returns one row even when no location matches. Its NULL result is
        ' mapped to 0, so the main total becomes 0.
        If mySqldr.HasRows = True Then
            Qty = If(IsDBNull(mySqldr.Item("Locationquans")), 0, CDec(mySqldr.Item("Locationquans")))
            ' The reader must be closed before myCmd runs another command on the same connection.
            mySqldr.Close()

            strCmd = "Update Toolcodemain Set Toolquan=@Qty"
            strCmd = strCmd & " Where Toolcode=@Toolcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strCmd
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Qty", Qty)
                .Parameters.AddWithValue("@Toolcode", Itemcode)
                .ExecuteNonQuery()
            End With
        Else
            mySqldr.Close()
        End If

        ' Only serial-tracked tools ("Y") have a serial record to update.
        If Toolsntype = "Y" Then
            strCmd = "Update ToolcodeSN Set SNStatus ='N' "
            strCmd = strCmd & " Where Toolcode=@Toolcode "
            strCmd = strCmd & " And Locationcode=@Locationcode"
            strCmd = strCmd & " And SN=@SN "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strCmd
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Toolcode", Itemcode)
                .Parameters.AddWithValue("@Locationcode", Locationcode)
                .Parameters.AddWithValue("@SN", Ssn)
                .ExecuteNonQuery()
            End With
        End If
    End Sub
    '***************Product Comsume end*******************
End Class
