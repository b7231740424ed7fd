' For the document number in TxtDocno, takes stock out of locations for every received line
' flagged for cutting. It first collects each line's stock code and item number from View_recv. It
' then re-reads each line, subtracts its Addquan from the matching Stcodelocation slot, and resets
' the Stcodemain total from the sum of all slots for that code. For serial-tracked lines it also
' deletes the matching StcodeSN row. The per-line statements are enlisted in myTr and nothing here
' commits, so committing or rolling back is left to the caller, and the form-level myCmd, myConn
' and mySqldr are reused throughout.
Imports System.Media
Imports System.Management
Imports MySql.Data.MySqlClient
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    Private Sub Cutstock()
        Dim strsql As String
        strsql = "Select   *  From View_recv Where  Docno=@Docno"
        strsql = strsql & " Order by Stcode"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = strsql
            .Connection = myConn
            .Parameters.Clear()
            .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            mySqldr = .ExecuteReader
        End With
        ' Indices run from 0 to 1000, so these pairs can hold up to 1001 qualifying lines; all of
        ' them are gathered before any update because the connection cannot run another command
        ' while this reader is open.
        Dim mycstockcode(1000) As String
        Dim mycstockitem(1000) As Integer
        Dim Cnt As Integer
        Cnt = 0
        Do While mySqldr.Read
            ' Lines whose trimmed stock code is "-" carry no stock and are skipped, so Cnt counts
            ' only real stock lines.
            If Trim(mySqldr.Item("Stcode")) <> "-" Then
                mycstockcode(Cnt) = mySqldr.Item("Stcode")
                mycstockitem(Cnt) = mySqldr.Item("Item")
                Cnt = Cnt + 1
            End If
        Loop
        mySqldr.Close()
        If Cnt > 0 Then

            For I As Integer = 0 To Cnt - 1
                strsql = "Select   *  From View_recv Where  Docno=@Docno "
                ' Item is matched as well as Stcode, so two lines with the same code on one
                ' document are each handled once.
                strsql = strsql & " And Stcode=@Stcode And Item=" & mycstockitem(I) & " "
                strsql = strsql & " Order by Stcode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strsql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .Parameters.AddWithValue("@Stcode", Convert.ToString(mycstockcode(I)))
                    mySqldr = .ExecuteReader
                End With
                ' Only the first matching row is used; if the line has vanished since collection,
                ' the Else branch just closes the reader.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    Dim Cuttype As Object, SNtype As String, SN As String, Stcode As Object, Locationmain As Object, Layer As Object, Box As Object, Channel As Object, Quan As Object
                    Cuttype = mySqldr("Cuttype")
                    Stcode = mySqldr("Stcode")
                    Locationmain = mySqldr("Locationmain")
                    Layer = mySqldr("Layer")
                    Box = mySqldr("Box")
                    Channel = mySqldr("Channel")
                    Quan = mySqldr.Item("Addquan")
                    SNtype = mySqldr("SNtype")
                    SN = mySqldr("SN")
                    ' The reader is closed right after copying the fields because the update and
                    ' delete commands below need the connection.
                    mySqldr.Close()
                    ' Only lines marked for cutting touch stock; the serial-number delete below is
                    ' nested inside this check, so it never runs for uncut lines.
                    If Cuttype = "Y" Then
                        ' Subtracts only from the exact location, layer, box and channel slot,
                        ' e.g. Locationquan 12 with Addquan 5 becomes 7.
                        strsql = "Update Stcodelocation Set Locationquan=(Locationquan - " & Quan & ") Where Stcode=@Stcode "
                        strsql = strsql & " AND Locationcode=@Locationcode And Stlayer=@Layer And Stbox=@Box And Stchannel=@Channel"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Stcode", Convert.ToString(Stcode))
                            .Parameters.AddWithValue("@Locationcode", Convert.ToString(Locationmain))
                            .Parameters.AddWithValue("@Layer", Convert.ToString(Layer))
                            .Parameters.AddWithValue("@Box", Convert.ToString(Box))
                            .Parameters.AddWithValue("@Channel", Convert.ToString(Channel))
                            .ExecuteNonQuery()
                        End With
                        ' The total is recomputed across every location of the code rather than
                        ' decremented, e.g. slots of 7 and 3 give Stquan 10.
                        strsql = "Select Sum(Locationquan) as Locationquans From Stcodelocation Where  Stcode=@Stcode "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Stcode", Convert.ToString(Stcode))
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            Dim Quans As Decimal
                            ' Sum over no rows returns NULL, which is treated as a total of 0.
                            If IsDBNull(mySqldr.Item("Locationquans")) Then
                                Quans = 0
                            Else
                                Quans = mySqldr.Item("Locationquans")
                            End If

                            mySqldr.Close()
                            ' The update runs only when the sum query returned a row, and only
                            ' after its reader is closed.
                            strsql = "Update Stcodemain Set Stquan=" & Quans
                            strsql = strsql & " Where Stcode=@Stcode "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strsql
                                .Connection = myConn
                                .Transaction = myTr
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Stcode", Convert.ToString(Stcode))
                                .ExecuteNonQuery()
                            End With
                        End If

                        If SNtype = "Y" Then
                            ' Removes the single serial number that was received into this slot,
                            ' matched on every location field as well as the serial.
                            strsql = "Delete From StcodeSN   Where Stcode=@Stcode "
                            strsql = strsql & " And Locationcode=@Locationcode And SN=@SN And SNLayer=@Layer And "
                            strsql = strsql & "SNBox=@Box And SNChannel=@Channel"
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strsql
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

                    End If
                Else
                    mySqldr.Close()
                End If

            Next

        End If
        ' Closes the reader once more after the loop, whichever branch ran last.
        mySqldr.Close()
    End Sub
End Class
