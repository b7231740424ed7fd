' Posts the focused grid row's returned quantity back into stock, all inside the form's open
' transaction. It adds the quantity to one location row, rebuilds the item's total stock from all
' of its location rows, sets the serial row's SNStatus to 'Y' when the row uses serials, and sets
' Camestatus to '2' on the matching Camedetail line. The shared myCmd, myConn, myTr and mySqldr
' fields are reused for every step, so myTr must be open before AddStock runs and the caller
' commits or rolls back.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports DevComponents.Editors

Partial Public Class Frm_cameback
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every value from the grid's focused row, so the row to post must be focused before the
    ''' call.
    ''' </summary>
    Private Sub AddStock()
        Dim StcodeValue As Object = GridView.GetFocusedRowCellValue("Stcode")
        Dim Cuttype As Object = GridView.GetFocusedRowCellValue("Cuttype")
        Dim Addquan As Decimal = GridView.GetFocusedRowCellValue("Addquan")
        Dim Locationmain As String = GridView.GetFocusedRowCellValue("Locationmain")
        Dim Layer As String = GridView.GetFocusedRowCellValue("Layer")
        Dim Box As String = GridView.GetFocusedRowCellValue("Box")
        Dim Channel As String = GridView.GetFocusedRowCellValue("Channel")
        Dim SNTypeValue As String = GridView.GetFocusedRowCellValue("SNtype")
        Dim SN As String = GridView.GetFocusedRowCellValue("SN")
        Dim Item As Integer = GridView.GetFocusedRowCellValue("Item")
        Dim Sqlst As String
        Dim Locationquans As Decimal
        ' Only rows with Cuttype "Y" are posted; for any other row nothing is written.
        If Cuttype <> "Y" Then Exit Sub
        ' The location row must match on stock code, location, layer, box and channel. If no row
        ' matches, the update changes nothing and no new row is inserted. For example,
        ' Locationquan 10 with Addquan 3 becomes 13.
        Sqlst = "Update Stcodelocation Set Locationquan=(Locationquan+@Addquan) Where Stcode=@Stcode "
        Sqlst = Sqlst & "AND Locationcode=@Locationcode And Stlayer=@Layer And Stbox=" & _
            "@Box And Stchannel=@Channel"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = Sqlst
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Addquan", Addquan)
            ' Appending "" turns a missing stock code into an empty string, and If(x, "") does the
            ' same for the location fields, so a parameter never gets Nothing.
            .Parameters.AddWithValue("@Stcode", StcodeValue & "")
            .Parameters.AddWithValue("@Locationcode", If(Locationmain, ""))
            .Parameters.AddWithValue("@Layer", If(Layer, ""))
            .Parameters.AddWithValue("@Box", If(Box, ""))
            .Parameters.AddWithValue("@Channel", If(Channel, ""))
            .ExecuteNonQuery()
        End With

        ' Sums every location of the stock code after the update above, in the same transaction.
        ' For example, locations holding 13 and 5 give 18. SUM always returns one row, so when no
        ' location rows exist it yields NULL, which becomes 0.
        Sqlst = "Select Sum(Locationquan) As Locationquans From Stcodelocation Where  Stcode=@Stcode "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = Sqlst
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Stcode", StcodeValue & "")
            mySqldr = .ExecuteReader
        End With
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            If IsDBNull(mySqldr("Locationquans")) = True Then
                Locationquans = 0
            Else
                Locationquans = mySqldr("Locationquans")
            End If
            ' The reader is closed before the next command runs, because the connection cannot run
            ' a command while a reader is open on it.
            mySqldr.Close()
            ''UPDATE stock in main file
            Sqlst = "Update Stcodemain Set Stquan=@Stquan Where Stcode=@Stcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sqlst
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' Stcodemain.Stquan is overwritten with the summed total rather than increased by
                ' Addquan.
                .Parameters.AddWithValue("@Stquan", Locationquans)
                .Parameters.AddWithValue("@Stcode", StcodeValue & "")
                .ExecuteNonQuery()
            End With
        Else
            mySqldr.Close()
        End If
        mySqldr.Close()
        ' The serial row is updated only when the row's SNtype is "Y". It must match the same
        ' location, layer, box and channel as the stock row.
        If SNTypeValue = "Y" Then
            Sqlst = "Update StcodeSN Set SNStatus ='Y'  Where Stcode=@Stcode "
            Sqlst = Sqlst & " And Locationcode=@Locationcode And SN=@SN And "
            Sqlst = Sqlst & " SNLayer=@Layer And SNBox=@Box" _
                & " And SNChannel=@Channel "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sqlst
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", StcodeValue & "")
                .Parameters.AddWithValue("@Locationcode", If(Locationmain, ""))
                .Parameters.AddWithValue("@SN", If(SN, ""))
                .Parameters.AddWithValue("@Layer", If(Layer, ""))
                .Parameters.AddWithValue("@Box", If(Box, ""))
                .Parameters.AddWithValue("@Channel", If(Channel, ""))
                .ExecuteNonQuery()
            End With
        End If
        ''UPdate camedetail
        Sqlst = "Select * From  Camedetail Where  Stcode=@Stcode  And Docno=@Docno "
        Sqlst = Sqlst & " AND Item=@Item "
        ' Checks that the detail line exists for this stock code, the document in TxtRefdoc and
        ' the row's Item before setting it to status '2'.
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = Sqlst
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Stcode", StcodeValue & "")
            .Parameters.AddWithValue("@Docno", TxtRefdoc.Text)
            .Parameters.AddWithValue("@Item", Item)
            mySqldr = .ExecuteReader
        End With
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            mySqldr.Close()
            Sqlst = "Update Camedetail Set Camestatus='2' "
            Sqlst = Sqlst & " Where Stcode=@Stcode And Docno=@Docno "
            Sqlst = Sqlst & " AND Item=@Item "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sqlst
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", StcodeValue & "")
                .Parameters.AddWithValue("@Docno", TxtRefdoc.Text)
                .Parameters.AddWithValue("@Item", Item)
                .ExecuteNonQuery()
            End With
        Else
            mySqldr.Close()
        End If

        ' Closes the reader again on every path; closing an already closed reader does nothing.
        mySqldr.Close()
    End Sub

    ''' <summary>
    ''' The delete button passes straight to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
End Class
