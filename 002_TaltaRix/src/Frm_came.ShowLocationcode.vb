' Looks up a storage location for the grid's focused row and writes the matching location, layer,
' box and channel back into that row's cells. When the location uses serial numbers, it runs a
' second query for the lowest active serial. It builds the connection and command from the
' configured database type and runs parameterized queries on View_stlocation, then View_stsn. It
' works through form-level fields such as myConn, myCmd and mySqldr. mChkLoop is False while the
' lookup runs.
Imports MySql.Data
Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

#Region "Function"
    Private Sub ShowLocationcode(ByVal SeekCode As String, ByVal Seeklayer As String, ByVal Seekbox As String, ByVal Seekchannel As String)

        '*********1.確定在設定中系統是選擇什麼資料庫**********
        '*********2.再宣告連結變數及指令變數**********
        '*********3.最後在讀取資料**********

        If SeekCode.Length = 0 Then
            ' An empty code leaves the row untouched, and mChkLoop is not changed because this
            ' exit comes before it is set.
            Exit Sub
        End If
        mChkLoop = False

        '-1.確定在設定中系統是選擇什麼資料庫-
        Select Case myDatabasetype
            Case 0 '.MS Access
                '--2.再宣告連結變數及指令變數-
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1 '.MS SqlServer
                '--2.再宣告連結變數及指令變數-
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 '.MySQL
                '--2.再宣告連結變數及指令變數-
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Dim SqlStr As String
        SqlStr = ""
        '--3.最後在讀取資料-
        Try
            ''---讀取位置設定資料---
            With myConn
                ' The connection may still be open from an earlier call, and ADO.NET will not
                ' accept a new ConnectionString on an open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mStcode As String
            ' The station code comes from the focused row, not from the arguments, so the focused
            ' row must be the one being edited.
            mStcode = GridView.GetFocusedRowCellValue("Stcode")


            SqlStr = "Select * From View_stlocation  Where Stcode =@Stcode " _
                     & "And Locationcode =@Locationcode And Stlayer=@Stlayer And Stbox=@Stbox And "
            SqlStr = SqlStr & "Stchannel=@Stchannel"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.Clear()
                ' If(x, "") turns Nothing into an empty string, so a missing value only matches
                ' records whose field is empty.
                .Parameters.AddWithValue("@Stcode", If(mStcode, ""))
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                .Parameters.AddWithValue("@Stlayer", If(Seeklayer, ""))
                .Parameters.AddWithValue("@Stbox", If(Seekbox, ""))
                .Parameters.AddWithValue("@Stchannel", If(Seekchannel, ""))
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used, even if several rows match.
            mySqldr.Read() '--讀資料--
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("StLayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("StBox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("StChannel"))
                ' SN is cleared first, so a serial from an earlier lookup does not stay when
                ' SNtype is not "Y".
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                '---2017.09.18----
                If mySqldr.Item("SNtype") = "Y" Then
                    SqlStr = "Select  *  From View_stsn  WHERE  "
                    SqlStr = SqlStr & " Stcode=@Stcode "
                    SqlStr = SqlStr & " And Locationcode=@Locationcode  " _
                        & "And SNlayer=@SNlayer And SNbox=@SNbox And "
                    SqlStr = SqlStr & "SNChannel=@SNChannel"
                    SqlStr = SqlStr & " And SNStatus='" & "Y" & "'"
                    ' Only serials with SNStatus 'Y' are taken, and sorting by SN means the first
                    ' row read is the lowest one.
                    SqlStr = SqlStr & " Order by SN"
                    ' These values are copied before the reader is closed, because the closed
                    ' reader can no longer be read and the command is reused for the serial query.
                    Dim mSNStcode As Object = mySqldr.Item("Stcode")
                    Dim mSNLocationcode As Object = mySqldr.Item("Locationcode")
                    mySqldr.Close()
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SqlStr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", mSNStcode)
                        .Parameters.AddWithValue("@Locationcode", mSNLocationcode)
                        .Parameters.AddWithValue("@SNlayer", If(Seeklayer, ""))
                        .Parameters.AddWithValue("@SNbox", If(Seekbox, ""))
                        .Parameters.AddWithValue("@SNChannel", If(Seekchannel, ""))
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read() '--讀資料--
                    If mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                    Else
                        ' If no active serial exists, the whole location is cleared, not just SN,
                        ' so the row never shows a tracked location without a serial.
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                    End If
                    mySqldr.Close()
                End If

            Else
                ' No location matched, so all five cells are blanked.
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            End If
            myConn.Close()
        Catch ex As Exception
            ' Cells set before the failure keep their new values, so the row can be partly
            ' updated.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            ' This runs on success and on error, so mChkLoop always returns to True once the
            ' lookup ends.
            mChkLoop = True
        End Try
    End Sub

#End Region
End Class
