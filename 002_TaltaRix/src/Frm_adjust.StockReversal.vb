' Subtracts an adjustment document's quantities from stock records, with the document chosen by
' the number in TxtDocno. ReCalcQuan takes each line's added quantity off the return quantity on
' the referenced open-document line and flags that line. Cutstock takes the same quantity off the
' item's storage-slot stock, rebuilds the item total from all its slots, and marks serial numbers
' on serialised items. Both routines share the form's myCmd, myConn, myTr and mySqldr, and run
' every statement inside myTr. Neither commits nor rolls back the transaction. Each routine reads
' its rows into arrays and closes the reader before updating, because a SqlConnection without MARS
' refuses a new command while a reader is open.
Imports DevExpress.XtraEditors
Imports System.Math
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports Stimulsoft.Report
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report.Dialogs
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Web
Imports DevExpress.XtraPrinting
Imports System.Data.SqlClient
Partial Public Class Frm_adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For every line of the document in View_adjust, removes its Addquan from the matching
    ''' Opendetail line. That Opendetail line is keyed by the line's Refdoc, Stcode and RefID.
    ''' </summary>
    Private Sub ReCalcQuan()
        Dim strSQL As String
        ' The document number goes in as a parameter, so a number containing an apostrophe stays
        ' a value.
        strSQL = "Select   *  From View_adjust Where  Docno=@Docno "
        strSQL = strSQL & " Order by Stcode"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = strSQL
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
            mySqldr = .ExecuteReader()
        End With
        ' Each array holds indices 0 to 1000, so at most 1001 qualifying rows fit. One more row
        ' would raise IndexOutOfRangeException at the assignment.
        Dim Stcodei(1000) As String, Itemi(1000) As Integer, Refdoci(1000) As String, Addquani(1000) As Decimal, i As Integer
        i = 0
        While mySqldr.Read
            ' A trimmed Stcode of "-" marks a line with no stock item, so the line is not
            ' collected and nothing is updated for it.
            If Trim(mySqldr.Item("Stcode")) <> "-" Then
                Stcodei(i) = mySqldr.Item("Stcode")
                Itemi(i) = mySqldr.Item("RefID")
                Refdoci(i) = mySqldr.Item("Refdoc")
                Addquani(i) = mySqldr.Item("Addquan")
                i = i + 1
            End If
        End While
        ' The reader must be closed here, since the update loop below reuses myCmd on the same
        ' connection.
        mySqldr.Close()
        ' i counts the rows collected, so 3 rows give ToID = 2 and the loop runs over 0 to 2. With
        ' no rows, ToID is -1 and the loop never runs.
        Dim ToID As Integer = i - 1
        For i = 0 To ToID
            ' This is a relative decrement. For example, Returnquan 10 with Addquan 4 leaves 6,
            ' and running the routine twice for the same document would subtract 4 again.
            strSQL = "Update Opendetail Set Returnquan=Returnquan - @Addquan "
            strSQL = strSQL & " Where Stcode=@Stcode And Docno=@Docno "
            strSQL = strSQL & " AND Item=@Item "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Addquan", Addquani(i))
                .Parameters.AddWithValue("@Stcode", Stcodei(i))
                ' Docno here is the referenced document from Refdoc, not the adjustment number in
                ' TxtDocno, and Item is matched against RefID.
                .Parameters.AddWithValue("@Docno", Refdoci(i))
                .Parameters.AddWithValue("@Item", Itemi(i))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' This second statement uses the same row key and sets the stock flag regardless of
            ' the quantity left after the subtraction.
            strSQL = "Update Opendetail Set Stockstatus='Y' "
            strSQL = strSQL & " Where Stcode=@Stcode And Docno=@Docno "
            strSQL = strSQL & " AND Item=@Item "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", Stcodei(i))
                .Parameters.AddWithValue("@Docno", Refdoci(i))
                .Parameters.AddWithValue("@Item", Itemi(i))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
        Next
    End Sub

    ''' <summary>
    ''' This works in two passes. The first collects each stock line's Stcode and Item. The second
    ''' reloads each line on its own and applies its quantity to slot stock, the item total and
    ''' serial status.
    ''' </summary>
    Private Sub Cutstock()
        Dim strSQL As String
        strSQL = "Select   *  From View_adjust Where  Docno=@Docno"
        strSQL = strSQL & " Order by Stcode"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = strSQL
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
            mySqldr = .ExecuteReader()
        End With
        Dim Stcode(1000) As String, Item(1000) As Integer, i As Integer
        i = 0
        While mySqldr.Read
            If Trim(mySqldr.Item("Stcode")) <> "-" Then
                Stcode(i) = mySqldr.Item("Stcode")
                Item(i) = mySqldr.Item("Item")
                i = i + 1
            End If
        End While
        mySqldr.Close()
        ' When every line was skipped or the document has no rows, nothing is updated.
        If i > 0 Then
            Dim ToID As Integer = i - 1
            ' These are declared once outside the loop and overwritten on each iteration that
            ' finds its row.
            Dim Cuttype, Stcodei, Locationi, Layeri, Boxi, Channeli, Addquani As Object, SNtypei, SNi As String
            For i = 0 To ToID
                strSQL = "Select   *  From View_adjust Where  Docno=@Docno "
                strSQL = strSQL & " And Stcode=@Stcode And Item=@Item "
                strSQL = strSQL & " Order by Stcode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSQL
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                    ' The If operator sends an empty string in place of a Nothing code, so the
                    ' parameter always has a value.
                    .Parameters.AddWithValue("@Stcode", If(Stcode(i), String.Empty))
                    .Parameters.AddWithValue("@Item", Item(i))
                    mySqldr = .ExecuteReader()
                    .Parameters.Clear()
                End With
                ' Only the first matching row is used. HasRows reports whether the query returned
                ' any row at all, which decides whether the fields are read.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    Cuttype = mySqldr.Item("Cuttype")
                    Stcodei = mySqldr.Item("Stcode")
                    Locationi = mySqldr.Item("Locationmain")
                    Layeri = mySqldr.Item("Layer")
                    Boxi = mySqldr.Item("Box")
                    Channeli = mySqldr.Item("Channel")
                    Addquani = mySqldr.Item("Addquan")
                    ' These are typed String, so a NULL SN or SNtype coming from the reader would
                    ' fail the conversion here.
                    SNtypei = mySqldr.Item("SNtype")
                    SNi = mySqldr.Item("SN")
                    mySqldr.Close()
                    ' Only lines whose Cuttype is "Y" touch stock. For other lines the reader is
                    ' already closed, and the iteration ends without updates.
                    If Cuttype = "Y" Then
                        ' This decrements the single slot identified by location, layer, box and
                        ' channel. For example, Locationquan 12 with Addquan 5 becomes 7.
                        strSQL = "Update Stcodelocation Set Locationquan=(Locationquan - @Addquan) Where Stcode=@Stcode "
                        strSQL = strSQL & " AND Locationcode=@Locationcode And Stlayer=@Layer And Stbox=@Box And Stchannel=@Channel"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSQL
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Addquan", Addquani)
                            .Parameters.AddWithValue("@Stcode", Stcodei)
                            .Parameters.AddWithValue("@Locationcode", Locationi)
                            .Parameters.AddWithValue("@Layer", Layeri)
                            .Parameters.AddWithValue("@Box", Boxi)
                            .Parameters.AddWithValue("@Channel", Channeli)
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                        ' The item total is recomputed from every slot rather than decremented. So
                        ' with slots holding 7 and 3 after the update, Stquan becomes 10.
                        strSQL = "Select Sum(Locationquan) as Locationquans From Stcodelocation Where  Stcode=@Stcode "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSQL
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Stcode", Stcodei)
                            mySqldr = .ExecuteReader()
                            .Parameters.Clear()
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            Dim Locationquani As Decimal
                            ' SUM yields NULL when the item has no slot rows, and that case is
                            ' stored as 0.
                            Locationquani = If(IsDBNull(mySqldr.Item("Locationquans")), 0, CDec(mySqldr.Item("Locationquans")))
                            mySqldr.Close()
                            strSQL = "Update Stcodemain Set Stquan=@Stquan"
                            strSQL = strSQL & " Where Stcode=@Stcode "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                .Transaction = myTr
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Stquan", Locationquani)
                                .Parameters.AddWithValue("@Stcode", Stcodei)
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        End If
                        ' For serialised items, the serial number at the same slot gets SNStatus
                        ' 'N'.
                        If SNtypei = "Y" Then
                            strSQL = "Update StcodeSN Set SNStatus ='N'  Where Stcode=@Stcode "
                            strSQL = strSQL & " And Locationcode=@Locationcode And SN=@SN And "
                            strSQL = strSQL & "SNLayer=@Layer And SNBox=@Box And SNChannel=@Channel "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                .Transaction = myTr
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Stcode", Stcodei)
                                .Parameters.AddWithValue("@Locationcode", Locationi)
                                .Parameters.AddWithValue("@SN", SNi)
                                .Parameters.AddWithValue("@Layer", Layeri)
                                .Parameters.AddWithValue("@Box", Boxi)
                                .Parameters.AddWithValue("@Channel", Channeli)
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        End If
                    End If
                Else
                    ' If the line vanished between the two passes, the reader is still closed so
                    ' the next iteration can run a command.
                    mySqldr.Close()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The Del toolbar button runs DeleteData directly, with no extra handling in this handler.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click

        DeleteData()
    End Sub

End Class
