' Adjusts tool stock for a receiving document. Cutstock goes through the document's lines in
' View_recvtool. For each line with Cuttype "Y", it subtracts Addquan from the main location,
' rebuilds the tool's total from all its locations, and removes the serial record. AddStock does
' the reverse for only the focused grid row: it adds the quantity back and inserts a serial
' record. Both methods reuse the shared myCmd, myConn, myTr and mySqldr, so each reader is closed
' before the next statement runs, and every statement is enlisted in the transaction held in myTr.
Partial Public Class Frm_recvtool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The document's lines are collected into arrays first and processed afterwards, because the
    ''' shared reader must be closed before myCmd can run the per-line queries and updates.
    ''' </summary>
    Private Sub Cutstock()
        Dim strSQL As String
        strSQL = "Select   *  From View_recvtool Where  Docno=@Docno"
        strSQL = strSQL & " Order by Toolcode"
        ' This first pass only lists the document's lines, ordered by Toolcode, to gather each
        ' Toolcode and Item pair.
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = strSQL
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            mySqldr = .ExecuteReader
        End With

        Dim IntRowNo As Integer
        Dim strToolcodes() As String
        Dim strToolcode, strCuttype As Object
        Dim strToolsntype, strSN As String
        Dim IntItemNo() As Integer
        Dim decAddquan As Object
        Dim strLocationmain As Object

        ' The arrays have indexes 0 to 1000, which is 1001 slots, and IntRowNo counts how many
        ' slots are filled.
        ReDim strToolcodes(1000)
        ReDim IntItemNo(1000)
        IntRowNo = 0

        Do While mySqldr.Read

            ' Lines whose trimmed Toolcode is "-" are skipped here, so they never reach any stock
            ' update.
            If Trim(mySqldr.Item("Toolcode")) <> "-" Then
                strToolcodes(IntRowNo) = mySqldr.Item("Toolcode")
                IntItemNo(IntRowNo) = mySqldr.Item("Item")
                IntRowNo = IntRowNo + 1
            End If

        Loop
        ' The reader is closed here so the same command object can run the per-line queries below.
        mySqldr.Close()

        ' When no line qualifies, the method ends without touching any stock table.
        If IntRowNo > 0 Then

            Dim intRowCount As Integer
            For intRowCount = 0 To IntRowNo - 1
                ' The line is fetched again by Docno, Toolcode and Item together, so that two
                ' lines with the same tool code are handled separately.
                strSQL = "Select   *  From View_recvtool Where  Docno=@Docno "
                strSQL = strSQL & " And " & "Toolcode=@Toolcode And "
                strSQL = strSQL & "Item=@Item "
                strSQL = strSQL & " Order by Toolcode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSQL
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .Parameters.AddWithValue("@Toolcode", strToolcodes(intRowCount))
                    .Parameters.AddWithValue("@Item", IntItemNo(intRowCount))
                    mySqldr = .ExecuteReader
                End With

                ' The result of Read is not checked; HasRows decides whether the line was found,
                ' and a missing line just closes the reader and moves on.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    strCuttype = mySqldr.Item("Cuttype")
                    strToolcode = mySqldr.Item("Toolcode")
                    strLocationmain = mySqldr.Item("Locationmain")
                    decAddquan = mySqldr.Item("Addquan")
                    strToolsntype = mySqldr.Item("Toolsntype")
                    strSN = mySqldr.Item("SN")
                    ' The values are copied into locals before the reader is closed, because the
                    ' updates below reuse myCmd.
                    mySqldr.Close()
                    ' Only cut-type lines change stock; every other line is read and then left
                    ' alone.
                    If strCuttype = "Y" Then
                        'Update Toolcodelocation
                        strSQL = "Update Toolcodelocation Set Locationquan=(Locationquan - @Addquan)"
                        strSQL = strSQL & " Where Toolcode=@Toolcode "
                        strSQL = strSQL & " AND Locationcode=@Locationcode "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSQL
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            ' This lowers the quantity at the line's main location, for example
                            ' Locationquan 10 with Addquan 3 becomes 7. If no row matches both the
                            ' tool and the location, nothing changes.
                            .Parameters.AddWithValue("@Addquan", decAddquan)
                            .Parameters.AddWithValue("@Toolcode", strToolcode)
                            .Parameters.AddWithValue("@Locationcode", strLocationmain)
                            .ExecuteNonQuery()
                        End With

                        ' The tool's quantities are summed across all locations. SUM returns a
                        ' single row, and that row holds NULL when the tool has no location rows,
                        ' which becomes 0 below.
                        strSQL = "Select Sum(Locationquan) as Locationquans From Toolcodelocation Where  Toolcode=@Toolcode "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSQL
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Toolcode", strToolcode)
                            mySqldr = .ExecuteReader
                        End With

                        Dim decLocationquans As Decimal
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Locationquans")) = True Then
                                decLocationquans = 0
                            Else
                                decLocationquans = mySqldr.Item("Locationquans")
                            End If
                            mySqldr.Close()

                            'Update Toolcodemain
                            strSQL = "Update Toolcodemain Set Toolquan=@Toolquan"
                            strSQL = strSQL & " Where Toolcode=@Toolcode "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                .Transaction = myTr
                                .Parameters.Clear()
                                ' Toolquan is replaced with the recomputed total rather than
                                ' decremented, so it stays equal to the location rows: locations
                                ' holding 7 and 5 give a Toolquan of 12.
                                .Parameters.AddWithValue("@Toolquan", decLocationquans)
                                .Parameters.AddWithValue("@Toolcode", strToolcode)
                                .ExecuteNonQuery()
                            End With
                        End If

                        ' For serial-tracked tools, the record for this exact SN at the main
                        ' location is deleted.
                        If strToolsntype = "Y" Then
                            strSQL = "Delete From ToolcodeSN   Where Toolcode=@Toolcode "
                            strSQL = strSQL & " And Locationcode=@Locationcode And SN=@SN "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                .Transaction = myTr
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Toolcode", strToolcode)
                                .Parameters.AddWithValue("@Locationcode", strLocationmain)
                                .Parameters.AddWithValue("@SN", strSN)
                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                Else
                    mySqldr.Close()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Unlike Cutstock, this reads the focused GridView row instead of the database, so it changes
    ''' stock for one line only.
    ''' </summary>
    Private Sub AddStock()

        Dim decAddquan As Decimal
        Dim strSQL As String
        Dim strLocationmain, strSN, strToolsntype As String
        Dim strToolcode, strCuttype As Object

        strToolcode = Me.GridView.GetFocusedRowCellValue("Toolcode")
        strCuttype = Me.GridView.GetFocusedRowCellValue("Cuttype")
        decAddquan = Me.GridView.GetFocusedRowCellValue("Addquan")
        strLocationmain = Me.GridView.GetFocusedRowCellValue("Locationmain")
        strToolsntype = Me.GridView.GetFocusedRowCellValue("Toolsntype")
        strSN = Me.GridView.GetFocusedRowCellValue("SN")

        ' Rows that are not cut-type return before any statement runs.
        If strCuttype <> "Y" Then
            Exit Sub
        End If

        'Update Toolcodelocation
        strSQL = "Update Toolcodelocation Set Locationquan=Locationquan+@Addquan"
        strSQL = strSQL & " Where Toolcode=@Toolcode "
        strSQL = strSQL & "AND Locationcode=@Locationcode "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = strSQL
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            ' This raises the main location's quantity by the row's Addquan, for example 7 + 3 =
            ' 10.
            .Parameters.AddWithValue("@Addquan", decAddquan)
            .Parameters.AddWithValue("@Toolcode", strToolcode)
            .Parameters.AddWithValue("@Locationcode", strLocationmain)
            .ExecuteNonQuery()
        End With

        ' After the location update, the tool's total is recomputed the same way as in Cutstock.
        strSQL = "Select Sum(Locationquan) As Locationquans From Toolcodelocation Where  Toolcode=@Toolcode"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = strSQL
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Toolcode", strToolcode)
            mySqldr = .ExecuteReader
        End With

        Dim decLocationquans As Decimal

        mySqldr.Read()
        If mySqldr.HasRows = True Then
            If IsDBNull(mySqldr.Item("Locationquans")) = True Then
                decLocationquans = 0
            Else
                decLocationquans = mySqldr.Item("Locationquans")
            End If
            mySqldr.Close()

            'Update Toolcodemain
            strSQL = "Update Toolcodemain Set Toolquan=@Toolquan"
            strSQL = strSQL & " Where Toolcode=@Toolcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' Toolquan is overwritten with the location sum, so adding stock keeps it equal to
                ' the location rows, just as removing it does.
                .Parameters.AddWithValue("@Toolquan", decLocationquans)
                .Parameters.AddWithValue("@Toolcode", strToolcode)
                .ExecuteNonQuery()
            End With
        Else

            mySqldr.Close()
        End If

        ' For serial-tracked tools, this inserts the serial at the main location with SNstatus
        ' 'Y', which reverses the delete in Cutstock.
        If strToolsntype = "Y" Then
            strSQL = "Insert Into ToolcodeSN(Toolcode,Locationcode,SN,SNstatus)"
            strSQL = strSQL & " Values (@Toolcode,"
            strSQL = strSQL & "@Locationcode,"
            strSQL = strSQL & "@SN,"
            strSQL = strSQL & "'Y')"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Toolcode", strToolcode)
                .Parameters.AddWithValue("@Locationcode", strLocationmain)
                .Parameters.AddWithValue("@SN", strSN)
                .ExecuteNonQuery()
            End With
        End If
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        ' The toolbar delete button passes the work on to DeleteData.
        DeleteData()
    End Sub

End Class
