' Reverses stock for the returned-goods document whose number is in TxtDocno, working through
' View_cameback in two passes. The first pass collects each line's stock code and item number, and
' the second re-reads each line on its own. For lines whose Cuttype is "Y", it takes Addquan out
' of the exact location bin, rebuilds the item's total quantity from all its bins and, for
' serial-tracked items, sets the serial's status to "N". Each line then marks its matching
' Camedetail row of the referenced document (TxtRefdoc) with Camestatus "1". Every statement goes
' through the shared myCmd, myConn, myTr and mySqldr, so each reader is closed before the command
' runs again, and nothing is final until the transaction in myTr is committed.
Partial Public Class Frm_cameback
    Inherits System.Windows.Forms.Form

    Private Sub Cutstock()
        Dim Str As String
        Dim i As Integer
        Dim Countmycam, Myindex() As Integer
        Dim Mystcode() As String
        Dim _Stcode As Object

        Dim _unitquan As Decimal
        Dim _Serial, _SNtype As String
        Dim _Cuttype, _Locationmain, _Layer, _Box, _Channel As Object
        Dim _addquan As Object
        Dim _Item1 As Integer

        ' Sorting by Stcode only sets the order in which lines are processed; rows whose Stcode
        ' trims to "-" are not stock lines and are skipped below.
        Str = "Select   *  From View_cameback Where  Docno=@Docno"
        Str = Str & " Order by Stcode"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = Str
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            mySqldr = .ExecuteReader
        End With

        ' Both arrays get an upper bound of 1000, giving 1001 slots indexed 0 to 1000 in step with
        ' Countmycam.
        ReDim Mystcode(1000)
        ReDim Myindex(1000)

        Countmycam = 0
        Do While mySqldr.Read
            ' Only code and item are kept here; the full row is re-read later because the reader
            ' has to be closed before the same command and connection can run the updates.
            If Trim(mySqldr.Item("Stcode")) <> "-" Then
                Mystcode(Countmycam) = mySqldr.Item("Stcode")
                Myindex(Countmycam) = mySqldr.Item("Item")
                Countmycam = Countmycam + 1
            End If
        Loop
        mySqldr.Close()
        If Countmycam > 0 Then

            For i = 0 To Countmycam - 1
                Str = "Select   *  From View_cameback Where  Docno=@Docno "
                Str = Str & " And Stcode=@Stcode And Item=@Item "
                Str = Str & " Order by Stcode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .Parameters.AddWithValue("@Stcode", Mystcode(i))
                    .Parameters.AddWithValue("@Item", Myindex(i))
                    mySqldr = .ExecuteReader
                End With
                ' Read returns False when no row matches; HasRows is then False as well and the
                ' line is skipped.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    _Cuttype = mySqldr("Cuttype")
                    _Stcode = mySqldr("Stcode")
                    _Locationmain = mySqldr("Locationmain")
                    _Layer = mySqldr("Layer")
                    _Box = mySqldr("Box")
                    _Channel = mySqldr("Channel")
                    _addquan = mySqldr.Item("Addquan")
                    _SNtype = mySqldr("SNtype")
                    _Serial = mySqldr("SN")
                    _Item1 = mySqldr("Item")
                    ' The reader is closed as soon as the values are copied, because the next
                    ' statements reuse myCmd on the same connection.
                    mySqldr.Close()

                    ' Only lines flagged "Y" move stock; other lines still have their Camedetail
                    ' row marked below.
                    If _Cuttype = "Y" Then

                        ' Only the one bin named by location, layer, box and channel is reduced.
                        ' For example, Locationquan 10 with Addquan 3 becomes 7.
                        Str = "Update Stcodelocation Set Locationquan=(Locationquan - @Addquan) Where Stcode=@Stcode "
                        Str = Str & " AND Locationcode=@Locationcode And Stlayer=@Layer And Stbox=@Box And Stchannel=@Channel"

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Str
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Addquan", _addquan)
                            .Parameters.AddWithValue("@Stcode", _Stcode)
                            .Parameters.AddWithValue("@Locationcode", _Locationmain)
                            .Parameters.AddWithValue("@Layer", _Layer)
                            .Parameters.AddWithValue("@Box", _Box)
                            .Parameters.AddWithValue("@Channel", _Channel)
                            .ExecuteNonQuery()
                        End With

                        ' This sum runs after the bin update, so it already includes the
                        ' decrement. With bins of 7 and 5 it gives 12, which becomes Stquan.
                        Str = "Select Sum(Locationquan) as Locationquans From Stcodelocation Where  Stcode=@Stcode "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Str
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Stcode", _Stcode)
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' SUM returns NULL when the code has no bin rows, and that case is
                            ' stored as zero.
                            If IsDBNull(mySqldr.Item("Locationquans")) Then
                                _unitquan = 0
                            Else
                                _unitquan = mySqldr.Item("Locationquans")
                            End If
                            mySqldr.Close()
                            Str = "Update Stcodemain Set Stquan=@Stquan Where Stcode=@Stcode "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = Str
                                .Connection = myConn
                                .Transaction = myTr
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Stquan", _unitquan)
                                .Parameters.AddWithValue("@Stcode", _Stcode)
                                .ExecuteNonQuery()
                            End With
                        End If

                        ' Serial handling applies only when SNtype is "Y". The serial is matched
                        ' by the same location, layer, box and channel as the quantity update.
                        If _SNtype = "Y" Then

                            Str = "Update StcodeSN Set SNStatus ='N'  Where Stcode=@Stcode "
                            Str = Str & " And Locationcode=@Locationcode And SN=@SN And "
                            Str = Str & " SNLayer=@Layer And SNBox=@Box And SNChannel=@Channel "

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = Str
                                .Connection = myConn
                                .Transaction = myTr
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Stcode", _Stcode)
                                .Parameters.AddWithValue("@Locationcode", _Locationmain)
                                .Parameters.AddWithValue("@SN", _Serial)
                                .Parameters.AddWithValue("@Layer", _Layer)
                                .Parameters.AddWithValue("@Box", _Box)
                                .Parameters.AddWithValue("@Channel", _Channel)
                                .ExecuteNonQuery()
                            End With

                        End If
                    End If

                    'Update cameditail
                    Str = "Select * From  Camedetail Where  Stcode=@Stcode  And Docno=@Refdoc "
                    ' The lookup uses the referenced document number, not TxtDocno. The item
                    ' number read from this line links it to its Camedetail row.
                    Str = Str & " AND Item=@Item "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Str
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", _Stcode)
                        .Parameters.AddWithValue("@Refdoc", TxtRefdoc.Text)
                        .Parameters.AddWithValue("@Item", _Item1)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    ' The existence check only chooses whether the update runs; no columns of the
                    ' Camedetail row are used.
                    If mySqldr.HasRows = True Then
                        mySqldr.Close()
                        Str = "Update Camedetail Set Camestatus='1' "
                        Str = Str & " Where Stcode=@Stcode And Docno=@Refdoc "
                        Str = Str & " AND Item=@Item "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Str
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Stcode", _Stcode)
                            .Parameters.AddWithValue("@Refdoc", TxtRefdoc.Text)
                            .Parameters.AddWithValue("@Item", _Item1)
                            .ExecuteNonQuery()
                        End With
                    Else
                        mySqldr.Close()
                    End If

                    ' Both branches above have already closed the reader, so this call and the one
                    ' after the branch have no further effect.
                    mySqldr.Close()
                Else
                    mySqldr.Close()
                End If
                mySqldr.Close()
            Next i
        End If

    End Sub

End Class
