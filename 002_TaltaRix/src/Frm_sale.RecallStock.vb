' Puts back the stock taken by the sale document whose number is in TxtDocno. RecallStock first
' reads the View_sale rows for that document and keeps each Stcode and Item pair, skipping rows
' whose Stcode is "-". It then looks each pair up again. For cut-type lines it adds the cut
' quantity back to its shelf location, resets the item's total from the sum of its locations, and
' for serial-numbered lines sets the unit's SNStatus to 'Y'. All queries share the form's myCmd,
' myConn and mySqldr, so each reader is closed before the next command runs, and the updates run
' under myTr.
Imports System.Data.SqlClient
Imports System.Management
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

#Region " RECALL STOCK "
    Private Sub RecallStock()
        Dim dsp As DataSet
        Dim i As Integer
        ' Arrays start with room for 1001 lines and grow when a document has more non-"-"
        ' lines.
        Dim pStcode(1000) As String
        Dim pItem(1000) As Integer
        Dim pLayer As Object
        Dim pBox As Object
        Dim pChannel As Object
        Dim pCuttype As Object
        Dim pStcodefg As Object
        Dim pLocationmain As Object
        Dim pSNtype As String
        Dim pSN As String
        Dim pCutquan As Object
        Dim pLocationquan As Decimal
        Dim Sqls As String = ""
        Sqls = "Select   *  From View_sale Where  Docno='" & SqlQuote(TxtDocno.Text) & "'"
        Sqls = Sqls & " Order by Stcode"
        myCmd.CommandType = CommandType.Text
        myCmd.CommandText = Sqls
        myCmd.Connection = myConn
        mySqldr = myCmd.ExecuteReader
        i = 0

        Do While mySqldr.Read
            If Trim(mySqldr.Item("Stcode")) <> "-" Then
                ' Grows to index i*2 when the next slot is past the end: at i = 1001 both arrays
                ' are resized to 2003 slots, keeping stored values, and they are always resized
                ' together so pStcode and pItem stay in step.
                If i > UBound(pStcode) Then
                    ReDim Preserve pStcode(i * 2)
                    ReDim Preserve pItem(i * 2)
                End If
                pStcode(i) = mySqldr.Item("Stcode")
                pItem(i) = mySqldr.Item("Item")
                i += 1
            End If
        Loop
        ' The reader must be closed here because myCmd and myConn are reused for the per-line
        ' queries below.
        mySqldr.Close()
        For k = 0 To i - 1
            Sqls = "Select   *  From View_sale Where  Docno='" & SqlQuote(TxtDocno.Text) & "' "
            Sqls = Sqls & " And Stcode='" & SqlQuote(pStcode(k)) & "' And Item=" & pItem(k) & " "
            Sqls = Sqls & " Order by Stcode"
            myCmd.CommandType = CommandType.Text
            myCmd.CommandText = Sqls
            myCmd.Connection = myConn
            mySqldr = myCmd.ExecuteReader
            ' Only the first row for a Stcode and Item pair is used; a pair with no row is skipped
            ' by the HasRows check.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                pCuttype = mySqldr.Item("Cuttype")
                pStcodefg = mySqldr.Item("Stcode")
                pLocationmain = mySqldr.Item("Locationmain")
                pLayer = mySqldr.Item("Layer")
                pBox = mySqldr.Item("Box")
                pChannel = mySqldr.Item("Channel")
                pCutquan = mySqldr.Item("Cutquan")
                pSNtype = mySqldr.Item("SNtype")
                pSN = mySqldr.Item("SN")
                ' Closed before the updates, which run on the same connection.
                mySqldr.Close()

                ' Only lines with Cuttype "Y" change stock; other lines write nothing.
                If pCuttype = "Y" Then
                    '********** Update StcodeLocation ***********************
                    Sqls = "Update Stcodelocation Set Locationquan=(Locationquan + " & pCutquan & ") Where Stcode='" & SqlQuote(pStcodefg) & "' "
                    Sqls = Sqls & " AND Locationcode='" & SqlQuote(pLocationmain) & "' And StLayer='" & SqlQuote(pLayer) & "' And StBox='" & SqlQuote(pBox) & "' And StChannel='" & SqlQuote(pChannel) & "' "
                    myCmd.CommandType = CommandType.Text
                    myCmd.CommandText = Sqls
                    myCmd.Connection = myConn
                    myCmd.Transaction = myTr
                    ' Adds Cutquan back to the one slot matched by location code, layer, box and
                    ' channel; if no slot matches, no row changes but the total below is still
                    ' recalculated.
                    myCmd.ExecuteNonQuery()
                    '********** Select sum Stcodelocation ********
                    Sqls = "Select Sum(Locationquan) as Locationquans From Stcodelocation Where  Stcode='" & SqlQuote(pStcodefg) & "' "
                    myCmd.CommandType = CommandType.Text
                    myCmd.CommandText = Sqls
                    myCmd.Connection = myConn
                    myCmd.Transaction = myTr
                    mySqldr = myCmd.ExecuteReader
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' A Sum over no matching rows returns a single NULL row, counted as zero,
                        ' so Stquan becomes 0 when the item has no locations.
                        If IsDBNull(mySqldr.Item("Locationquans")) Then
                            pLocationquan = 0
                        Else
                            pLocationquan = mySqldr.Item("Locationquans")
                        End If

                        mySqldr.Close()
                        '********** Update Stcodemain ***********************
                        Sqls = ("Update Stcodemain Set Stquan=" & pLocationquan) & " Where Stcode='" & SqlQuote(pStcodefg) & "' "
                        myCmd.CommandType = CommandType.Text
                        myCmd.CommandText = Sqls
                        myCmd.Connection = myConn
                        myCmd.Transaction = myTr
                        ' Stquan is replaced, not incremented, by the sum over every location of
                        ' the item: locations holding 4 and 6 give Stquan 10.
                        myCmd.ExecuteNonQuery()
                    Else
                        mySqldr.Close()
                    End If

                    ' The StcodeSN row is matched by serial number plus the same location slot
                    ' used above.
                    If pSNtype = "Y" Then
                        '********* Update StcodeSN *****
                        Sqls = "Update StcodeSN Set SNStatus ='Y'  Where Stcode='" & SqlQuote(pStcodefg) & "' "
                        Sqls = Sqls & " And Locationcode='" & SqlQuote(pLocationmain) & "' And SN='" & SqlQuote(pSN) & "' And "
                        Sqls = Sqls & " SNLayer='" & SqlQuote(pLayer) & "' And SNBox='" & SqlQuote(pBox) & "' And SNChannel='" & SqlQuote(pChannel) & "' "
                        myCmd.CommandType = CommandType.Text
                        myCmd.CommandText = Sqls
                        myCmd.Connection = myConn
                        myCmd.Transaction = myTr
                        myCmd.ExecuteNonQuery()
                    End If
                End If
            End If
            ' Closes the reader on the path where no row was found; closing an already closed
            ' reader does nothing.
            mySqldr.Close()
        Next
        mySqldr.Close()


    End Sub

    Private Function SqlQuote(ByVal value As Object) As String
        ' Doubles each single quote so the value can sit inside a quoted SQL literal;
        ' concatenating with "" turns Nothing into an empty string.
        Return Replace(value & "", "'", "''")
    End Function
#End Region
    ''' <summary>
    ''' The delete toolbar button hands all its work to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub


End Class
