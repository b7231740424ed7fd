' Reverses the stock cuts recorded for the document in TxtDocno. RecallStock first collects the
' stock code and item pairs from View_open whose open status is PR. Then, for each pair, it
' re-reads the row, and when its cut type is Y it adds the cut quantity back to the stock
' location. It then rebuilds the main stock total and, for serial-tracked parts, sets the serial's
' SNStatus to Y. Every query shares myCmd, myConn and mySqldr with the rest of the class, so each
' reader is closed before the command is reused.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    Private Sub RecallStock()
        Dim mySql As String
        ' Kept as Object so the raw column values pass through unchanged; appending "" later turns
        ' them into strings for the parameters.
        Dim Stcode, Cuttype, Locationcode, Layer, Box, Channel As Object
        Dim SNtype, SN As String
        Dim Cutquan As Object
        Dim Locationquans As Decimal
        '--- หาอะไหล่ที่ยกเลิกการตัด  From View_open
        mySql = "Select   *  From View_open Where  Docno=@Docno"
        mySql = mySql & " Order by Stcode"
        myCmd.CommandType = CommandType.Text
        myCmd.CommandText = mySql
        myCmd.Connection = myConn
        myCmd.Parameters.Clear()
        myCmd.Parameters.AddWithValue("@Docno", TxtDocno.Text)
        mySqldr = myCmd.ExecuteReader
        myCmd.Parameters.Clear()
        ' The arrays run in parallel, with index k pointing at the same row in both, and hold
        ' indexes 0 to 1000.
        Dim xxStock(1000) As String
        Dim xxItem(1000) As Integer
        'xxstock คืออาร์เรย์แปรสำหรับเก็บ stcode 
        '--xxitem คืออาร์เรย์สำหรับเก็บ item
        Dim k As Integer
        k = 0
        ' Pairs are gathered first and the reader is closed at 39, because the updates below
        ' cannot run while this reader is open on the same connection. Rows whose Stcode is "-"
        ' are skipped.
        Do While mySqldr.Read
            If Trim(mySqldr.Item("Stcode")) <> "-" Then
                If Trim(mySqldr.Item("Openstatus")) = "PR" Then  '--ถ้าออเดอร์เป็น PR
                    xxStock(k) = mySqldr.Item("Stcode")
                    xxItem(k) = mySqldr.Item("Item")
                    k = k + 1
                End If
            End If
        Loop
        mySqldr.Close()
        ' Each collected pair is looked up again on its own, and only the first row returned is
        ' used.
        For i As Integer = 0 To k - 1
            mySql = "Select   *  From View_open Where  Docno=@Docno "
            mySql = mySql & " And Stcode=@Stcode And Item=@Item "
            '--ค้นหาข้อมูลอะไหล่ที่ 1 ไปถึงอะไหล่สุดท้าย
            mySql = mySql & " Order by Stcode"

            myCmd.CommandType = CommandType.Text
            myCmd.CommandText = mySql
            myCmd.Connection = myConn
            myCmd.Parameters.Clear()
            myCmd.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myCmd.Parameters.AddWithValue("@Stcode", xxStock(i) & "")
            myCmd.Parameters.AddWithValue("@Item", xxItem(i))
            mySqldr = myCmd.ExecuteReader
            myCmd.Parameters.Clear()
            mySqldr.Read()
            ' If no row comes back, nothing is restored for this pair and the reader is closed at
            ' 139.
            If mySqldr.HasRows = True Then
                Cuttype = mySqldr.Item("Cuttype")
                Stcode = mySqldr.Item("Stcode")
                Locationcode = mySqldr.Item("Locationmain")
                Layer = mySqldr.Item("Layer")
                Box = mySqldr.Item("Box")
                Channel = mySqldr.Item("Channel")
                Cutquan = mySqldr.Item("Cutquan")
                SNtype = mySqldr.Item("SNtype")
                SN = mySqldr.Item("SN")
                ' Closed before the updates so the connection is free for them.
                mySqldr.Close()

                '--- รีคืน Stocklocation ถ้า Cuttype = Y
                If Cuttype = "Y" Then
                    ' Adds the cut quantity back to exactly the same location, layer, box and
                    ' channel slot. For example, a Locationquan of 5 with a Cutquan of 2 becomes
                    ' 7.
                    mySql = "Update Stcodelocation Set Locationquan=(Locationquan + @Cutquan) Where Stcode=@Stcode "
                    mySql = mySql & " AND Locationcode=@Locationcode And StLayer=@Layer And StBox=@Box And StChannel=@Channel "
                    myCmd.CommandType = CommandType.Text
                    myCmd.CommandText = mySql
                    myCmd.Connection = myConn
                    ' The restoring updates are enlisted in the shared transaction myTr, and the
                    ' property stays set on myCmd for the commands that follow.
                    myCmd.Transaction = myTr
                    myCmd.Parameters.Clear()
                    myCmd.Parameters.AddWithValue("@Cutquan", Cutquan)
                    myCmd.Parameters.AddWithValue("@Stcode", Stcode & "")
                    myCmd.Parameters.AddWithValue("@Locationcode", Locationcode & "")
                    myCmd.Parameters.AddWithValue("@Layer", Layer & "")
                    myCmd.Parameters.AddWithValue("@Box", Box & "")
                    myCmd.Parameters.AddWithValue("@Channel", Channel & "")
                    myCmd.ExecuteNonQuery()
                    myCmd.Parameters.Clear()

                    'รีคืน  Stcodemain 
                    mySql = "Select Sum(Locationquan) as Locationquans From Stcodelocation Where  Stcode=@Stcode "
                    myCmd.CommandType = CommandType.Text
                    myCmd.CommandText = mySql
                    myCmd.Connection = myConn
                    myCmd.Parameters.Clear()
                    myCmd.Parameters.AddWithValue("@Stcode", Stcode & "")
                    mySqldr = myCmd.ExecuteReader
                    myCmd.Parameters.Clear()
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If IsDBNull(mySqldr.Item("Locationquans")) Then
                            Locationquans = 0
                        Else
                            Locationquans = mySqldr.Item("Locationquans")
                        End If
                        mySqldr.Close()
                        mySql = "Update Stcodemain Set Stquan=@Stquan Where Stcode=@Stcode "
                        myCmd.CommandType = CommandType.Text
                        myCmd.CommandText = mySql
                        myCmd.Connection = myConn
                        myCmd.Transaction = myTr
                        myCmd.Parameters.Clear()
                        myCmd.Parameters.AddWithValue("@Stquan", Locationquans)
                        myCmd.Parameters.AddWithValue("@Stcode", Stcode & "")
                        myCmd.ExecuteNonQuery()
                        myCmd.Parameters.Clear()
                    Else
                        mySqldr.Close()
                    End If


                    ' The serial is matched by stock code, location, serial number and slot, so
                    ' only the serial taken from that exact position is changed.
                    If SNtype = "Y" Then
                        mySql = "Update StcodeSN Set SNStatus ='Y'  Where Stcode=@Stcode "
                        mySql = mySql & " And Locationcode=@Locationcode And SN=@SN And "
                        mySql = mySql & " SNLayer=@Layer And SNBox=@Box And SNChannel=@Channel "
                        myCmd.CommandType = CommandType.Text
                        myCmd.CommandText = mySql
                        myCmd.Connection = myConn
                        myCmd.Transaction = myTr
                        myCmd.Parameters.Clear()
                        myCmd.Parameters.AddWithValue("@Stcode", Stcode & "")
                        myCmd.Parameters.AddWithValue("@Locationcode", Locationcode & "")
                        myCmd.Parameters.AddWithValue("@SN", SN & "")
                        myCmd.Parameters.AddWithValue("@Layer", Layer & "")
                        myCmd.Parameters.AddWithValue("@Box", Box & "")
                        myCmd.Parameters.AddWithValue("@Channel", Channel & "")
                        myCmd.ExecuteNonQuery()
                        myCmd.Parameters.Clear()
                    End If

                End If
            End If
            mySqldr.Close()
        Next
    End Sub

    ''' <summary>
    ''' The delete toolbar button hands all of its work to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

End Class
