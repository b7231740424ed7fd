' RecallStock reverses a document's stock cut inside the form's open transaction myTr. It first
' collects the Stcode and Item pairs of the current document from View_came, then re-reads each
' pair's row. For rows whose Cuttype is "Y", it adds Cutquan back to the matching shelf slot in
' Stcodelocation and rewrites Stcodemain.Stquan as the sum over all locations. For rows whose
' SNtype is also "Y", it sets the matching StcodeSN serial's SNStatus to 'Y'. All steps share the
' single myCmd and mySqldr, so each reader is closed before the command is reused.
Imports System.Data.SqlClient
Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

    Private Sub RecallStock()
        Dim Sqlstr As String, Cnt As Integer, RR As Integer
        Dim Stquan As Decimal
        Dim Boxs As Object, Channels As Object, Cuttype As Object, SNtype As String
        Dim Quans As Object, Layers As Object, Locationmains As Object, SNs As String, Stocks As Object
        '---------------
        Sqlstr = "Select   *  From View_came  Where  Docno=@Docno"
        Sqlstr = Sqlstr & " Order by Stcode"
        myCmd.CommandType = CommandType.Text
        myCmd.CommandText = Sqlstr
        myCmd.Connection = myConn
        myCmd.Transaction = myTr
        myCmd.Parameters.Clear()
        myCmd.Parameters.AddWithValue("@Docno", TxtDocno.Text)
        mySqldr = myCmd.ExecuteReader
        '============================================================
        Dim RecallStcode(1000) As String
        ' The two arrays are parallel and indexed by Cnt, holding indexes 0 to 1000, so at most
        ' 1001 pairs.
        Dim RecallItem(1000) As Integer
        '====================
        Cnt = 0
        ' Pairs are buffered and the reader closed at the next step because the same command and
        ' connection are needed for the per-row updates below.
        Do While mySqldr.Read
            ' Rows whose Stcode trims to "-" are skipped and never restocked.
            If Trim(mySqldr.Item("Stcode")) = "-" Then
            Else
                RecallStcode(Cnt) = mySqldr.Item("Stcode")
                RecallItem(Cnt) = mySqldr.Item("Item")
                Cnt = Cnt + 1
            End If
        Loop
        mySqldr.Close()
        For RR = 0 To Cnt - 1
            Sqlstr = "Select   *  From View_came  Where  Docno=@Docno "
            Sqlstr = Sqlstr & " And Stcode=@Stcode And Item=@Item "
            Sqlstr = Sqlstr & " Order by Stcode"
            myCmd.CommandType = CommandType.Text
            myCmd.CommandText = Sqlstr
            myCmd.Connection = myConn
            myCmd.Transaction = myTr
            myCmd.Parameters.Clear()
            myCmd.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            ' Appending "" turns a Nothing entry into an empty string before it is sent as a
            ' parameter.
            myCmd.Parameters.AddWithValue("@Stcode", RecallStcode(RR) & "")
            myCmd.Parameters.AddWithValue("@Item", RecallItem(RR))
            mySqldr = myCmd.ExecuteReader
            '------------------------------------
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Cuttype = mySqldr.Item("Cuttype")
                Stocks = mySqldr.Item("Stcode")
                Locationmains = mySqldr.Item("Locationmain")
                Layers = mySqldr.Item("Layer")
                Boxs = mySqldr.Item("Box")
                Channels = mySqldr.Item("Channel")
                Quans = mySqldr.Item("Cutquan")
                SNtype = mySqldr.Item("SNtype")
                SNs = mySqldr.Item("SN")
                ' The values are copied out first so the reader can be closed before the update
                ' commands run.
                mySqldr.Close()
                '-----------------------
                If Cuttype = "Y" Then
                    ' The quantity is added to the exact location, layer, box and channel slot,
                    ' e.g. a slot holding 5 with Cutquan 3 becomes 8.
                    Sqlstr = "Update Stcodelocation Set Locationquan=(Locationquan + @Quans)" & " Where Stcode=@Stcode "
                    Sqlstr = Sqlstr & " AND Locationcode=@Locationcode And StLayer=@Layer And StBox=@Box And StChannel=@Channel "
                    myCmd.CommandType = CommandType.Text
                    myCmd.CommandText = Sqlstr
                    myCmd.Connection = myConn
                    myCmd.Transaction = myTr
                    myCmd.Parameters.Clear()
                    myCmd.Parameters.AddWithValue("@Quans", Quans)
                    myCmd.Parameters.AddWithValue("@Stcode", Convert.ToString(Stocks))
                    myCmd.Parameters.AddWithValue("@Locationcode", Convert.ToString(Locationmains))
                    myCmd.Parameters.AddWithValue("@Layer", Convert.ToString(Layers))
                    myCmd.Parameters.AddWithValue("@Box", Convert.ToString(Boxs))
                    myCmd.Parameters.AddWithValue("@Channel", Convert.ToString(Channels))
                    myCmd.ExecuteNonQuery()
                    '========================================
                    Sqlstr = "Select Sum(Locationquan) as Locationquans From Stcodelocation Where  Stcode=@Stcode "
                    myCmd.CommandType = CommandType.Text
                    myCmd.CommandText = Sqlstr
                    myCmd.Connection = myConn
                    myCmd.Transaction = myTr
                    myCmd.Parameters.Clear()
                    myCmd.Parameters.AddWithValue("@Stcode", Convert.ToString(Stocks))
                    mySqldr = myCmd.ExecuteReader
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' SUM returns NULL when no Stcodelocation row has this Stcode, which is
                        ' stored as 0.
                        If IsDBNull(mySqldr.Item("Locationquans")) = True Then
                            Stquan = 0
                        Else
                            Stquan = mySqldr.Item("Locationquans")
                        End If
                        mySqldr.Close()
                        Sqlstr = "Update Stcodemain Set Stquan=@Stquan Where Stcode=@Stcode "
                        myCmd.CommandType = CommandType.Text
                        myCmd.CommandText = Sqlstr
                        myCmd.Connection = myConn
                        myCmd.Transaction = myTr
                        myCmd.Parameters.Clear()
                        myCmd.Parameters.AddWithValue("@Stquan", Stquan)
                        myCmd.Parameters.AddWithValue("@Stcode", Convert.ToString(Stocks))
                        myCmd.ExecuteNonQuery()
                    Else
                        mySqldr.Close()
                    End If
                    '======================================================================
                    If SNtype = "Y" Then
                        Sqlstr = "Update StcodeSN Set SNStatus ='Y'  Where Stcode=@Stcode "
                        Sqlstr = Sqlstr & " And Locationcode=@Locationcode And SN=@SN And "
                        Sqlstr = Sqlstr & " SNLayer=@Layer And SNBox=@Box And SNChannel=@Channel "
                        myCmd.CommandType = CommandType.Text
                        myCmd.CommandText = Sqlstr
                        myCmd.Connection = myConn
                        myCmd.Transaction = myTr
                        myCmd.Parameters.Clear()
                        myCmd.Parameters.AddWithValue("@Stcode", Convert.ToString(Stocks))
                        myCmd.Parameters.AddWithValue("@Locationcode", Convert.ToString(Locationmains))
                        myCmd.Parameters.AddWithValue("@SN", SNs & "")
                        myCmd.Parameters.AddWithValue("@Layer", Convert.ToString(Layers))
                        myCmd.Parameters.AddWithValue("@Box", Convert.ToString(Boxs))
                        myCmd.Parameters.AddWithValue("@Channel", Convert.ToString(Channels))
                        myCmd.ExecuteNonQuery()
                    End If
                End If
            End If
            ' This close covers the path where no row was found; on the other paths the reader is
            ' already closed.
            mySqldr.Close()
        Next
        ' Clearing the parameters leaves the shared command with no leftover values for its next
        ' user.
        myCmd.Parameters.Clear()
    End Sub

    ''' <summary>
    ''' The delete toolbar button hands all work to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
End Class
