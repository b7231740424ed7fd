' Deducts a sold quantity from warehouse stock for the row focused in the sale grid, inside a
' database transaction the form already holds. The method updates the per-bin quantity first, then
' recomputes the item's total from all its bins, then marks a serial number as no longer in stock
' when the item is serial-tracked. It reuses the form-level myCmd, myConn, myTr and mySqldr, so
' myTr must already be open on myConn before it is called.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the focused grid row and, only when that row is flagged for cutting, runs three
    ''' statements in order: bin update, total recompute, serial status update.
    ''' </summary>
    Private Sub Cutstock()
        Dim Cuttype As Object
        Dim SN, SNtype As String
        Dim Stcode, Locationmain As Object
        Dim Layer, Box, Channel As Object
        Dim Cutquan As Decimal
        Cuttype = GridView.GetFocusedRowCellValue("Cuttype")
        Stcode = GridView.GetFocusedRowCellValue("Stcode")
        Locationmain = GridView.GetFocusedRowCellValue("Locationmain")
        Layer = GridView.GetFocusedRowCellValue("Layer")
        Box = GridView.GetFocusedRowCellValue("Box")
        Channel = GridView.GetFocusedRowCellValue("Channel")
        SNtype = GridView.GetFocusedRowCellValue("SNtype")
        SN = GridView.GetFocusedRowCellValue("SN")
        Cutquan = GridView.GetFocusedRowCellValue("Cutquan")

        ' Rows whose Cuttype is anything other than "Y" leave every table untouched.
        If Cuttype <> "Y" Then
        Else
            Dim myQuery As String
            '----Cutquan Stcodelocation (Down stock)

            myQuery = "Update Stcodelocation Set " & _
            "Locationquan=Locationquan-@Cutquan" & _
            " Where Stcode=@Stcode "
            ' A bin is identified by location, layer, box and channel together, so all four must
            ' match the grid row for any quantity to change.
            myQuery = myQuery & " AND Locationcode=@Locationmain" & _
            " And StLayer=@Layer" & _
            " And StBox=@Box" & _
            " And StChannel=@Channel "
            ' The shared command is fully reset each time (text, connection, transaction,
            ' parameters), so earlier settings never carry over between statements.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myQuery
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Cutquan", Cutquan)
                .Parameters.AddWithValue("@Stcode", Stcode)
                .Parameters.AddWithValue("@Locationmain", Locationmain)
                .Parameters.AddWithValue("@Layer", Layer)
                .Parameters.AddWithValue("@Box", Box)
                .Parameters.AddWithValue("@Channel", Channel)
                .ExecuteNonQuery()
            End With
            '------ Sumquan Stcodemain
            myQuery = "Select Sum(Locationquan) as Locationquans From Stcodelocation Where " & _
            " Stcode=@Stcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myQuery
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", Stcode)
                mySqldr = .ExecuteReader
            End With

            ' SUM without GROUP BY returns a single row, so Read finds a row even when the item
            ' has no bins; the sum is then NULL.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Dim Stquan As Decimal
                If IsDBNull(mySqldr.Item("Locationquans")) Then
                    ' Assigning Nothing to a Decimal gives 0, so an item with no bins gets a total
                    ' of 0.
                    Stquan = Nothing
                Else
                    Stquan = mySqldr.Item("Locationquans")
                End If
                ' The reader is closed before the next command, because the connection cannot run
                ' another command while a reader is open.
                mySqldr.Close()

                ' Example: a bin holding 10 with Cutquan 3 drops to 7; with another bin of 5, the
                ' item total becomes 12.
                myQuery = "Update Stcodemain Set " & _
                "Stquan=@Stquan" & _
                " Where Stcode=@Stcode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myQuery
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stquan", Stquan)
                    .Parameters.AddWithValue("@Stcode", Stcode)
                    .ExecuteNonQuery()
                End With

            Else
                mySqldr.Close()
            End If
            ' Only serial-tracked items change StcodeSN, and only the serial stored in exactly
            ' that bin.
            If SNtype = "Y" Then
                '------ SNStatus StcodeSN
                myQuery = "Update StcodeSN Set " & _
                "SNStatus ='N' " & _
                " Where Stcode=@Stcode "
                myQuery = myQuery & " And Locationcode=@Locationmain" & _
                " And SN=@SN" & _
                " And "
                myQuery = myQuery & "SNLayer=@Layer" & _
                " And SNBox=@Box" & _
                " And SNChannel=@Channel "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myQuery
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stcode", Stcode)
                    .Parameters.AddWithValue("@Locationmain", Locationmain)
                    .Parameters.AddWithValue("@SN", SN)
                    .Parameters.AddWithValue("@Layer", Layer)
                    .Parameters.AddWithValue("@Box", Box)
                    .Parameters.AddWithValue("@Channel", Channel)
                    .ExecuteNonQuery()
                End With
            End If

            mySqldr.Close()
            ' Clearing parameters leaves the shared command empty for the next caller.
            myCmd.Parameters.Clear()
        End If
    End Sub
End Class
