' Posts the stock received on the grid's focused row into the database, for rows whose Cuttype is
' "Y". The added quantity goes to the matching location row, the item's total stock is rebuilt
' from all its location rows, and a serial record is added for serial-tracked items. Every
' statement shares myCmd, myConn and myTr, so all the writes belong to one transaction that the
' caller must open and later commit or roll back.
Imports System.Data.SqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export
Imports Stimulsoft.Report.Dictionary
Imports Stimulsoft.Report.Architecture
Imports Stimulsoft.Report.Units
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    Private Sub AddStock()
        ' All inputs come from the focused row, so it must be the received line being posted.
        Dim Stcode = GridView.GetFocusedRowCellValue("Stcode")
        Dim Cuttype = GridView.GetFocusedRowCellValue("Cuttype")
        Dim Addquan As Decimal = GridView.GetFocusedRowCellValue("Addquan")
        Dim Locationmain As String = GridView.GetFocusedRowCellValue("Locationmain")
        Dim Layer As String = GridView.GetFocusedRowCellValue("Layer")
        Dim Box As String = GridView.GetFocusedRowCellValue("Box")
        Dim Channel As String = GridView.GetFocusedRowCellValue("Channel")

        Dim SNtype As String = GridView.GetFocusedRowCellValue("SNtype")
        Dim SN As String = GridView.GetFocusedRowCellValue("SN")

        ' Any other value leaves the database untouched.
        If Cuttype <> "Y" Then
            Return
        End If

        Dim strSql As String
        ' Only the row with this exact location, layer, box and channel is increased; if none
        ' matches, nothing is updated and no row is created.
        strSql = "Update Stcodelocation Set Locationquan=Locationquan+" & Addquan _
                & " Where Stcode=@Stcode "
        strSql = strSql & "AND Locationcode=@Locationcode " _
        & "And Stlayer=@Stlayer And Stbox=@Stbox And Stchannel=@Stchannel"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = strSql
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Stcode", Stcode)
            .Parameters.AddWithValue("@Locationcode", Locationmain)
            .Parameters.AddWithValue("@Stlayer", Layer)
            .Parameters.AddWithValue("@Stbox", Box)
            .Parameters.AddWithValue("@Stchannel", Channel)
            .ExecuteNonQuery()
        End With

        ' Summing every location row of the item gives the new total, e.g. 10 and 5 give 15.
        strSql = "Select Sum(Locationquan) As Locationquans From Stcodelocation Where  Stcode=@Stcode "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = strSql
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Stcode", Stcode)
            mySqldr = .ExecuteReader
        End With
        ' An aggregate query returns one row, and its sum is NULL when the item has no location
        ' rows, which is then taken as zero.
        mySqldr.Read()
        Dim Locationquans As Decimal
        If mySqldr.HasRows = True Then
            If IsDBNull(mySqldr.Item("Locationquans")) = True Then
                Locationquans = Decimal.Zero
            Else
                Locationquans = mySqldr.Item("Locationquans")
            End If
            ' The reader must be closed before the shared connection runs the next command.
            mySqldr.Close()
            ' This overwrites Stquan rather than adding to it, so the item total matches its
            ' location rows.
            strSql = "Update Stcodemain Set Stquan=" & Locationquans & " Where Stcode=@Stcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", Stcode)
                .ExecuteNonQuery()
            End With

        Else
            mySqldr.Close()
        End If

        ' The new serial is stored at the same location as the stock, with status 'Y'.
        If SNtype = "Y" Then

            strSql = "Insert Into StcodeSN(Stcode,Locationcode,SNLayer,SNBox,SNChannel,SN,SNstatus)"
            strSql = strSql & " Values (@Stcode,"
            strSql = strSql & "@Locationcode,"
            strSql = strSql & "@SNLayer,"
            strSql = strSql & "@SNBox,"
            strSql = strSql & "@SNChannel,"
            strSql = strSql & "@SN,"
            strSql = strSql & "'Y')"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", Stcode)
                .Parameters.AddWithValue("@Locationcode", Locationmain)
                .Parameters.AddWithValue("@SNLayer", Layer)
                .Parameters.AddWithValue("@SNBox", Box)
                .Parameters.AddWithValue("@SNChannel", Channel)
                .Parameters.AddWithValue("@SN", SN)
                .ExecuteNonQuery()
            End With
        End If


    End Sub

    ''' <summary>
    ''' Deleting is handed entirely to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
End Class
