' Books a returned tool back into stock for the focused grid row, as part of the return form.
' AddStock reads the row's values, and only for rows whose Cuttype is "Y" does it add the
' converted quantity to the tool's main location. It then rebuilds the tool's overall quantity
' from all its locations and marks a serial number as available when the tool is serial-tracked.
' Finally it updates the referenced open-document line and closes its stock status once returns
' match what was cut. Every statement reuses the shared myCmd, myConn and myTr, so all updates
' belong to one transaction.
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevExpress.Utils

Partial Public Class Frm_returntool
    Inherits System.Windows.Forms.Form

    Private Sub AddStock()

        Dim Addquans, Cutquans As Decimal
        Dim ItemNO As Object
        Dim Toolcode As Object
        Dim Quan, Addquan As Decimal
        Dim Locationmain As String
        Dim Toolsntype As String
        Dim Serial As String
        Dim Cuttype As Object
        Dim StrSql As String

        ItemNO = GridView.GetFocusedRowCellValue("Item")
        Toolcode = GridView.GetFocusedRowCellValue("Toolcode")
        Cuttype = GridView.GetFocusedRowCellValue("Cuttype")

        Quan = GridView.GetFocusedRowCellValue("Quan")
        ' Converts the returned count into stock units by multiplying by Toolcut, for example Quan
        ' 2 with Toolcut 5 gives Addquan 10; both cells must be convertible to Decimal or CDec
        ' throws.
        Addquan = (CDec(GridView.GetFocusedRowCellValue("Quan")) * CDec(GridView.GetFocusedRowCellValue("Toolcut")))
        Locationmain = GridView.GetFocusedRowCellValue("Locationmain")
        Toolsntype = GridView.GetFocusedRowCellValue("Toolsntype")
        Serial = GridView.GetFocusedRowCellValue("SN")

        ' Evaluates true only when Cuttype equals "Y"; any other value skips every update below.
        If Not Cuttype <> "Y" Then
            StrSql = "Update Toolcodelocation Set Locationquan=Locationquan+@Addquan Where Toolcode=@Toolcode "
            StrSql = StrSql & "AND Locationcode=@Locationmain "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Addquan", Addquan)
                .Parameters.AddWithValue("@Toolcode", Toolcode)
                .Parameters.AddWithValue("@Locationmain", Locationmain)
                .ExecuteNonQuery()
            End With

            ' The tool's total is recomputed from all its location rows rather than incremented,
            ' so Toolcodemain stays equal to the sum of Toolcodelocation after the update above.
            Dim Locationquans As Decimal
            StrSql = "Select Sum(Locationquan) As Locationquans From Toolcodelocation Where  Toolcode=@Toolcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Toolcode", Toolcode)
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' SUM yields NULL when the tool has no location rows, which is treated as a total
                ' of 0.
                If IsDBNull(mySqldr.Item("Locationquans")) = True Then
                    Locationquans = 0
                Else
                    Locationquans = mySqldr.Item("Locationquans")
                End If

                ' The reader must be closed before myCmd runs again on the same connection, which
                ' is why both branches close it.
                mySqldr.Close()
                StrSql = "Update Toolcodemain Set Toolquan=@Locationquans Where Toolcode=@Toolcode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Locationquans", Locationquans)
                    .Parameters.AddWithValue("@Toolcode", Toolcode)
                    .ExecuteNonQuery()
                End With
            Else
                mySqldr.Close()
            End If

            ' Serial-tracked tools also have their specific serial row at the main location
            ' flagged as available again.
            If Toolsntype = "Y" Then
                StrSql = "Update ToolcodeSN Set SNstatus='Y' "
                StrSql = StrSql & " Where Toolcode =@Toolcode "
                StrSql = StrSql & "And Locationcode=@Locationmain "
                StrSql = StrSql & "And SN=@Serial "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Toolcode", Toolcode)
                    .Parameters.AddWithValue("@Locationmain", Locationmain)
                    .Parameters.AddWithValue("@Serial", Serial)
                    .ExecuteNonQuery()
                End With
            End If

            ' Returnquan accumulates the counts in grid units while Addquan accumulates the
            ' converted units, so the line keeps both totals; the document number comes from
            ' TxtRefdoc.
            StrSql = "Update Opentooldetail Set Returnquan=Returnquan+@Quan, Addquan=Addquan+@Addquan Where "
            StrSql = StrSql & "Toolcode=@Toolcode And Docno=@Docno And Item=@Item "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Quan", Quan)
                .Parameters.AddWithValue("@Addquan", Addquan)
                .Parameters.AddWithValue("@Toolcode", Toolcode)
                .Parameters.AddWithValue("@Docno", TxtRefdoc.Text)
                .Parameters.AddWithValue("@Item", ItemNO)
                .ExecuteNonQuery()
            End With

            ' Reset so that a missing detail row leaves both totals at zero and the status check
            ' below does nothing.
            Addquans = 0 : Cutquans = 0

            StrSql = "Select * From Opentooldetail Where "
            StrSql = StrSql & "Toolcode=@Toolcode And Docno=@Docno And Item=@Item "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Toolcode", Toolcode)
                .Parameters.AddWithValue("@Docno", TxtRefdoc.Text)
                .Parameters.AddWithValue("@Item", ItemNO)
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Addquans = mySqldr.Item("Addquan")
                Cutquans = mySqldr.Item("Cutquan")
            End If
            mySqldr.Close()
            ' The line is closed only when both totals are positive and exactly equal; for example
            ' Cutquan 10 with a previous Addquan 4 plus this return's 6 gives 10, so Stockstatus
            ' becomes 'N', while a partial return leaves it unchanged.
            If Addquans > 0 And Cutquans > 0 Then
                If Addquans = Cutquans Then
                    StrSql = "Update Opentooldetail Set Stockstatus='N' Where "
                    StrSql = StrSql & "Toolcode=@Toolcode And Docno=@Docno And Item=@Item "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrSql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Toolcode", Toolcode)
                        .Parameters.AddWithValue("@Docno", TxtRefdoc.Text)
                        .Parameters.AddWithValue("@Item", ItemNO)
                        .ExecuteNonQuery()
                    End With
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' The delete toolbar button hands all work to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(sender As Object, e As EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

End Class
