' For the focused grid row, when Cuttype is "Y", this subtracts the row's Cutquan from one storage
' slot in Stcodelocation. It then recomputes the stock code's total across all its locations and
' writes that total to Stcodemain. When SNtype is also "Y", it sets the matching serial number's
' status to 'N'. Every statement reuses the shared myCmd on myConn inside the transaction held in
' myTr, and nothing here commits it, so all three writes stand or fall together.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    Private Sub Cutstock()
        Dim myquery As String
        Dim Cutquan As Decimal
        Dim Cutlocationquan As Decimal
        Dim SNtype As String
        Dim Stcode
        Dim Cuttype
        Dim Locationmain
        Dim SN As String

        Dim Box
        Dim Channel
        Dim Layer



        Cuttype = GridView.GetFocusedRowCellValue("Cuttype")
        Stcode = GridView.GetFocusedRowCellValue("Stcode")
        Locationmain = GridView.GetFocusedRowCellValue("Locationmain")

        Layer = GridView.GetFocusedRowCellValue("Layer")
        Box = GridView.GetFocusedRowCellValue("Box")
        Channel = GridView.GetFocusedRowCellValue("Channel")
        ' Appending "" turns an empty cell into an empty string, so the "Y" comparisons below get
        ' a string to compare.
        SNtype = GridView.GetFocusedRowCellValue("SNtype") & ""
        SN = GridView.GetFocusedRowCellValue("SN") & ""
        Cutquan = GridView.GetFocusedRowCellValue("Cutquan")

        ' Rows not marked "Y" do nothing at all; only the Else branch touches the database.
        If Cuttype <> "Y" Then

        Else

            ' A slot is identified by stock code, location, layer, box and channel together; for
            ' example, Locationquan 10 with Cutquan 3 becomes 7.
            myquery = "Update Stcodelocation Set Locationquan=Locationquan-@Cutquan Where Stcode=@Stcode "
            myquery = myquery & " AND Locationcode=@Locationmain And StLayer=@Layer And StBox=@Box And StChannel=@Channel "


            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myquery
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Cutquan", Cutquan)
                .Parameters.AddWithValue("@Stcode", Stcode & "")
                .Parameters.AddWithValue("@Locationmain", Locationmain & "")
                .Parameters.AddWithValue("@Layer", Layer & "")
                .Parameters.AddWithValue("@Box", Box & "")
                .Parameters.AddWithValue("@Channel", Channel & "")
                .ExecuteNonQuery()
            End With

            ' The total is summed from all location rows rather than decremented, so Stcodemain
            ' matches them; slots holding 7 and 5 give Stquan 12.
            myquery = "Select Sum(Locationquan) as Locationquans From Stcodelocation Where  Stcode=@Stcode "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myquery
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", Stcode & "")
                mySqldr = .ExecuteReader
            End With

            ' An ungrouped SUM returns one row even when no location rows match, and its value is
            ' then NULL, which is stored as 0.
            mySqldr.Read()
            If mySqldr.HasRows = True Then

                If IsDBNull(mySqldr.Item("Locationquans")) Then
                    Cutlocationquan = 0
                Else
                    Cutlocationquan = mySqldr.Item("Locationquans")
                End If
                ' The reader is closed before myCmd runs again, because a MySQL connection allows
                ' only one open reader at a time.
                mySqldr.Close()
                myquery = "Update Stcodemain Set Stquan=@Stquan Where Stcode=@Stcode "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myquery
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stquan", Cutlocationquan)
                    .Parameters.AddWithValue("@Stcode", Stcode & "")
                    .ExecuteNonQuery()
                End With

            Else
                ' The reader is closed on this path too, so the serial-number update below can
                ' run.
                mySqldr.Close()
            End If


            'SN
            If SNtype = "Y" Then
                ' Only the serial at the same slot as the stock cut is flagged, using the same
                ' slot keys as the quantity update.
                myquery = "Update StcodeSN Set SNStatus ='N'  Where Stcode=@Stcode "
                myquery = myquery & " And Locationcode=@Locationmain And SN=@SN And "
                myquery = myquery & "SNLayer=@Layer And SNBox=@Box And SNChannel=@Channel "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myquery
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stcode", Stcode & "")
                    .Parameters.AddWithValue("@Locationmain", Locationmain & "")
                    .Parameters.AddWithValue("@SN", SN & "")
                    .Parameters.AddWithValue("@Layer", Layer & "")
                    .Parameters.AddWithValue("@Box", Box & "")
                    .Parameters.AddWithValue("@Channel", Channel & "")
                    .ExecuteNonQuery()
                End With

            End If

        End If
    End Sub


End Class
