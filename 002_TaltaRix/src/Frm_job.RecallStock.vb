' Returns a job document's cut stock to inventory. RecallStock first collects the Stcode/Item
' pairs of the document named in TxtDocno. It then re-reads each pair's row and adds its cut
' quantity back to the exact storage slot. It recomputes the stock code's total quantity and, for
' serial-tracked items, re-flags the serial number. Every statement runs through the shared myCmd
' on myConn inside myTr, so the caller must open the connection and transaction beforehand and
' commit or roll back afterward.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    Private Sub RecallStock()
        Dim SQL As String
        ' Initial upper bound is 1000, giving 1001 slots each; both arrays are indexed together,
        ' so Stcode(k) and Item(k) always describe the same row.
        Dim Stcode(1000) As String, Item(1000) As Integer
        Dim i, X As Integer
        Dim pnLocation, pnLayer, pnBox, pnChannel, pnCutquan, Cuttype, pnStcode As Object
        Dim SNtype, SNnum As String
        Dim Balancec As Decimal
        ' The pairs are buffered first because the reader must be closed before any update can run
        ' on the same connection.
        SQL = "Select   *  From View_job Where  Docno=@Docno "
        SQL = SQL + " Order by Stcode"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = SQL
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            mySqldr = .ExecuteReader()
        End With
        i = 0
        Do While mySqldr.Read
            ' Rows whose stock code is "-" carry no stock and are not buffered.
            If Not Trim(mySqldr.Item("Stcode")) = "-" Then
                ' Growth doubles the index. When i reaches 1001 the arrays are resized to upper
                ' bound 2002, and Preserve keeps the filled entries.
                If i > UBound(Stcode) Then
                    ReDim Preserve Stcode(i * 2)
                    ReDim Preserve Item(i * 2)
                End If
                Stcode(i) = mySqldr.Item("Stcode")
                Item(i) = mySqldr.Item("Item")
                i = i + 1
            End If
        Loop
        mySqldr.Close()
        ' i now holds the number of buffered pairs; if it is zero the loop body never runs.
        For X = 0 To i - 1
            SQL = "Select   *  From View_job Where  Docno=@Docno "
            SQL = SQL + " And Stcode=@Stcode And Item=@Item "
            SQL = SQL + " Order by Stcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Parameters.AddWithValue("@Stcode", Stcode(X))
                .Parameters.AddWithValue("@Item", Item(X))
                mySqldr = .ExecuteReader()
            End With
            ' HasRows decides whether a matching row exists; if none does, the pair is skipped.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Cuttype = mySqldr.Item("Cuttype")
                pnStcode = mySqldr.Item("Stcode")
                pnLocation = mySqldr.Item("Locationmain")
                pnLayer = mySqldr.Item("Layer")
                pnBox = mySqldr.Item("Box")
                pnChannel = mySqldr.Item("Channel")
                pnCutquan = mySqldr.Item("Cutquan")
                SNtype = mySqldr.Item("SNtype")
                SNnum = mySqldr.Item("SN")
                ' The reader is closed before the update commands because they reuse the same
                ' command and connection.
                mySqldr.Close()
                ' Only rows marked Cuttype "Y" had quantity taken from a location, so only those
                ' get it back.
                If Cuttype = "Y" Then
                    ' The increment matches one slot by location, layer, box and channel. If no
                    ' slot matches, nothing is updated, but the total below is still recomputed.
                    SQL = "Update Stcodelocation Set Locationquan=(Locationquan + @Cutquan) Where Stcode=@Stcode "
                    SQL = SQL + " AND Locationcode=@Locationcode And StLayer=@StLayer And StBox=@StBox And StChannel=@StChannel "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SQL
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Cutquan", pnCutquan)
                        .Parameters.AddWithValue("@Stcode", pnStcode)
                        .Parameters.AddWithValue("@Locationcode", pnLocation)
                        .Parameters.AddWithValue("@StLayer", pnLayer)
                        .Parameters.AddWithValue("@StBox", pnBox)
                        .Parameters.AddWithValue("@StChannel", pnChannel)
                        .ExecuteNonQuery()
                    End With
                    ' The main stock quantity is rebuilt from all locations rather than
                    ' incremented. For example, with slots holding 5 and 3 and a cut of 2 returned
                    ' to the first, the new total is 7 + 3 = 10.
                    SQL = "Select Sum(Locationquan) as Locationquans From Stcodelocation Where  Stcode=@Stcode "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SQL
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", pnStcode)
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' SUM yields NULL when the code has no location rows, which is stored as a
                        ' quantity of 0.
                        If IsDBNull(mySqldr.Item("Locationquans")) Then
                            Balancec = 0
                        Else
                            Balancec = mySqldr.Item("Locationquans")
                        End If
                        mySqldr.Close()
                        SQL = "Update Stcodemain Set Stquan=@Stquan Where Stcode=@Stcode "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = SQL
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Stquan", Balancec)
                            .Parameters.AddWithValue("@Stcode", pnStcode)
                            .ExecuteNonQuery()
                        End With
                    Else
                        mySqldr.Close()
                    End If
                    mySqldr.Close()
                    ' For serial-tracked items, the serial number at the same slot gets SNStatus
                    ' 'Y' again.
                    If SNtype = "Y" Then
                        SQL = "Update StcodeSN Set SNStatus ='Y'  Where Stcode=@Stcode "
                        SQL = SQL + " And Locationcode=@Locationcode And SN=@SN And "
                        SQL = SQL + " SNLayer=@SNLayer And SNBox=@SNBox And SNChannel=@SNChannel "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = SQL
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Stcode", pnStcode)
                            .Parameters.AddWithValue("@Locationcode", pnLocation)
                            .Parameters.AddWithValue("@SN", SNnum)
                            .Parameters.AddWithValue("@SNLayer", pnLayer)
                            .Parameters.AddWithValue("@SNBox", pnBox)
                            .Parameters.AddWithValue("@SNChannel", pnChannel)
                            .ExecuteNonQuery()
                        End With
                    End If
                End If
                mySqldr.Close()
            End If
            ' This also releases the reader when no row matched, so the next iteration can execute
            ' its query.
            mySqldr.Close()
        Next
    End Sub

    ''' <summary>
    ''' Hands the click straight to DeleteData with no stock handling of its own.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
End Class
