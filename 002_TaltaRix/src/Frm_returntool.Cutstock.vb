' Reverses the stock effect of the return document whose number is in TxtDocno. It reads every row
' of View_returntool for that document and collects each tool code with its item number, skipping
' codes of "-". For each pair it fetches the row again. Only when Cuttype is "Y" does it take
' Addquan off the location quantity, reset the main tool quantity to the sum over all locations,
' and mark the serial 'N' for serial-tracked tools. It then lowers Returnquan and Addquan on the
' matching Opentooldetail line and sets Stockstatus to 'Y' when Addquan and Cutquan no longer
' match. Every statement runs on the shared myConn, myTr, myCmd and mySqldr, so the caller must
' open the connection and transaction beforehand and commit or roll back afterwards.
Partial Public Class Frm_returntool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in two passes: it collects all pairs and closes the reader before any update. The
    ''' single myCmd and mySqldr are reused for every statement, so each reader has to be closed
    ''' before the next command runs.
    ''' </summary>
    Private Sub Cutstock()
        Dim Str As String
        Str = "Select   *  From View_returntool Where  Docno=@Docno "
        Str = Str & " Order by Toolcode"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = Str
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            mySqldr = .ExecuteReader
        End With
        ' These locals are Object, so later comparisons such as Cuttype = "Y" and the CDec calls
        ' depend on late-bound conversion of whatever the view returns.
        Dim Quan, Item, Docno, Cuttype, Locationcode, Addquan As Object
        Dim Toolcode As Object
        Dim SN As String
        Dim Toolsntype As String

        ' ArrToolcode and ArrItem are parallel: entry i pairs a tool code with its item number, so
        ' a code repeated on several items is handled once per item.
        Dim ArrToolcode(1000) As String
        ' Both arrays run from index 0 to 1000, so they hold at most 1001 pairs, and MaxArr counts
        ' how many are filled.
        Dim ArrItem(1000) As Integer
        Dim MaxArr As Integer = 0
        While mySqldr.Read
            ' A row whose code trims to "-" never enters the arrays, so none of the updates below
            ' touch it.
            If Trim(mySqldr.Item("Toolcode")) <> "-" Then
                ArrToolcode(MaxArr) = mySqldr.Item("Toolcode")
                ArrItem(MaxArr) = mySqldr.Item("Item")
                MaxArr = MaxArr + 1
            End If
        End While
        mySqldr.Close()
        ' With no collected pairs, the method only clears the parameters at the end.
        If MaxArr > 0 Then
            For i As Integer = 0 To MaxArr - 1
                Str = "Select   *  From View_returntool Where  Docno=@Docno "
                ' The integer item number is concatenated into the SQL text while the codes are
                ' parameters. Together they narrow the query to one document line, and only the
                ' first row read is used.
                Str = Str & " And Toolcode=@Toolcode And Item=" & ArrItem(i) & " "
                Str = Str & " Order by Toolcode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .Parameters.AddWithValue("@Toolcode", ArrToolcode(i))
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' Read is called before the HasRows check. When the query returns nothing, the
                ' Else branch only closes the reader.
                If mySqldr.HasRows = True Then
                    Item = mySqldr.Item("Item")
                    ' Docno takes the row's Refdoc, so the Opentooldetail updates below target the
                    ' referenced document rather than the number in TxtDocno.
                    Docno = mySqldr.Item("Refdoc")
                    Cuttype = mySqldr.Item("Cuttype")
                    Toolcode = mySqldr.Item("Toolcode")
                    Locationcode = mySqldr.Item("Locationmain")
                    Quan = mySqldr.Item("Quan")
                    Addquan = mySqldr.Item("Addquan")
                    Toolsntype = mySqldr.Item("Toolsntype")
                    SN = mySqldr.Item("SN")
                    mySqldr.Close()
                    ' Rows with any other Cuttype change nothing at all, including the serial and
                    ' detail-line updates nested inside this block.
                    If Cuttype = "Y" Then '---Update Stock Main/Location
                        ' Invariant formatting keeps '.' as the decimal separator whatever the
                        ' machine culture is. For example, Locationquan 10 with Addquan 2.5
                        ' becomes 7.5.
                        Str = "Update Toolcodelocation Set Locationquan=(Locationquan - " & CDec(Addquan).ToString(System.Globalization.CultureInfo.InvariantCulture) & ") Where Toolcode=@Toolcode "
                        Str = Str & " AND Locationcode=@Locationcode "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Str
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Toolcode", Toolcode)
                            .Parameters.AddWithValue("@Locationcode", Locationcode)
                            .ExecuteNonQuery()
                        End With
                        '----------------------------------
                        Str = "Select Sum(Locationquan) as Locationquans From Toolcodelocation Where  Toolcode=@Toolcode "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Str
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Toolcode", Toolcode)
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        Dim Locationquans As Decimal
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Locationquans")) Then
                                Locationquans = 0
                            Else
                                Locationquans = mySqldr.Item("Locationquans")
                            End If
                            mySqldr.Close()

                            ' The stored total is overwritten, not adjusted. For example,
                            ' locations holding 7.5 and 3 give Toolquan 10.5.
                            Str = "Update Toolcodemain Set Toolquan=" & Locationquans.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where Toolcode=@Toolcode "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = Str
                                .Connection = myConn
                                .Transaction = myTr
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Toolcode", Toolcode)
                                .ExecuteNonQuery()
                            End With
                        End If
                        ' For serial-tracked tools, only the serial at this row's main location is
                        ' set to 'N'.
                        If Toolsntype = "Y" Then
                            Str = "Update  ToolcodeSN Set SNstatus='N' Where Toolcode=@Toolcode "
                            Str = Str & " And Locationcode=@Locationcode And SN=@SN "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = Str
                                .Connection = myConn
                                .Transaction = myTr
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Toolcode", Toolcode)
                                .Parameters.AddWithValue("@Locationcode", Locationcode)
                                .Parameters.AddWithValue("@SN", SN)
                                .ExecuteNonQuery()
                            End With
                        End If
                        ' Both counters drop by this row's amounts. For example, Returnquan 5 with
                        ' Quan 2 becomes 3, and Addquan 4 with Addquan 1 becomes 3.
                        Str = "Update Opentooldetail Set Returnquan=Returnquan-" & CDec(Quan).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Addquan=Addquan-" & CDec(Addquan).ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where "
                        Str = Str & "Toolcode=@Toolcode And Docno=@Docno And Item=" & Item & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Str
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Toolcode", Toolcode)
                            .Parameters.AddWithValue("@Docno", Docno)
                            .ExecuteNonQuery()
                        End With
                        '-------------------------
                        Dim Quantook, Cutquans As Decimal
                        Quantook = 0 : Cutquans = 0
                        ' The line is read after the decrement, so the comparison below sees the
                        ' reduced Addquan. If the line is missing, both values stay 0 and are
                        ' treated as equal.
                        Str = "Select * From Opentooldetail Where "
                        Str = Str & "Toolcode=@Toolcode And Docno=@Docno And Item=" & Item & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Str
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Toolcode", Toolcode)
                            .Parameters.AddWithValue("@Docno", Docno)
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            Quantook = mySqldr.Item("Addquan")
                            Cutquans = mySqldr.Item("Cutquan")
                        End If
                        mySqldr.Close()
                        ' For example, an updated Addquan of 3 against a Cutquan of 5 sets
                        ' Stockstatus to 'Y'. Equal values leave the status as it was.
                        If Quantook <> Cutquans Then 'เบิกของยังไม่ครบ
                            Str = "Update Opentooldetail Set Stockstatus='Y' Where "
                            Str = Str & "Toolcode=@Toolcode And Docno=@Docno And Item=" & Item & " "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = Str
                                .Connection = myConn
                                .Transaction = myTr
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Toolcode", Toolcode)
                                .Parameters.AddWithValue("@Docno", Docno)
                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                Else
                    mySqldr.Close()
                End If
            Next
        End If
        ' Clearing the parameters stops later users of the shared myCmd from inheriting @Docno,
        ' @Toolcode, @Locationcode or @SN.
        myCmd.Parameters.Clear()

    End Sub

End Class
