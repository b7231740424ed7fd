' Saves changes to an existing record, keyed by the code text box, in one ReadCommitted
' transaction on an OleDb, SQL Server or MySQL connection chosen by myDatabasetype. After a
' confirmation and a check that the row exists, it updates the main columns, then the picture
' column in a statement built for each provider, then replaces the phone and contact child rows by
' deleting them and reinserting from the two grids. It works through form-level state (myConn,
' myCmd, myTr, mySqldr, mPathfile, mBitConvert) and the flags mCanedit, myClearText and
' mChkrundoc. A success commits; any exception shows the message and attempts a rollback, and the
' Finally block sets the caption back to Add mode and closes the connection.
Imports System.IO
Imports MySql.Data.MySqlClient
Partial Public Class Frm_apcode
    Inherits System.Windows.Forms.Form

    Private Sub EditData()

        Dim Msql As String
        Dim objReader As OleDb.OleDbDataReader
        Dim objTran As OleDb.OleDbTransaction
        Dim sqlReader As SqlClient.SqlDataReader
        Dim sqlTran As SqlClient.SqlTransaction
        Dim sqlDr As MySqlDataReader
        Dim sqlTrans As MySqlTransaction
        Dim Mfilename() As Byte
        Dim mRecNo As Integer
        Dim i As Integer

        ' When mCanedit is "N", editing is blocked silently: no message is shown and no connection
        ' is opened.
        If mCanedit = "N" Then
            Exit Sub
        End If

        ' A blank or whitespace-only code is rejected before any database work, because every
        ' statement below is keyed on this value.
        If Trim(TxtApcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Answering No leaves everything untouched, since no connection exists yet.
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        ' Creates fresh provider objects for this call; any value other than 0, 1 or 2 leaves
        ' myConn, myCmd and myDbType as they were.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
                ' myDbType holds a value of the provider's type enum, so the picture step can name
                ' Binary, Image or LongBlob through it.
                myDbType = New OleDb.OleDbType
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select
        Msql = ""

        Try
            With myConn
                ' The connection must be closed before ConnectionString is assigned, because
                ' ADO.NET does not allow changing it on an open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every later command sets Transaction to myTr, so the update, the picture write and
            ' all child deletes and inserts commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Msql = "Select * From  Apcode "
            Msql &= "Where Apcode=@Apcode"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Msql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                mySqldr = .ExecuteReader
            End With

            ' Read advances to the first matching row; HasRows then reports whether the code
            ' exists at all.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                ' On not found, the reader and connection are closed and the transaction is never
                ' committed; the Finally block still runs and resets the caption.
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If

            ' The reader has to be closed here because a connection allows only one open reader
            ' while further commands run on it.
            mySqldr.Close()

            ' The file is read before any update, so a missing or locked file throws and rolls
            ' back while nothing has been changed yet.
            If Trim(mPathfile).Length > 0 Then
                Mfilename = File.ReadAllBytes(mPathfile)
            End If

            Msql = "Update Apcode Set "
            Msql &= "Aptitle=@Aptitle, "
            Msql &= "Apname=@Apname, "
            Msql &= "Apcallname=@Apcallname, "
            Msql &= "Aptype=@Aptype, "
            Msql &= "Apgroupcode=@Apgroupcode, "
            Msql &= "Apaddr1=@Apaddr1, "
            Msql &= "Apaddr2=@Apaddr2, "
            Msql &= "Apdocaddr1=@Apdocaddr1, "
            Msql &= "Apdocaddr2=@Apdocaddr2, "
            Msql &= "Apemail=@Apemail, "
            Msql &= "Apwebsite=@Apwebsite, "
            Msql &= "Apbirthday=@Apbirthday, "
            ' Index 0, 1 and 2 write N, M and F; any other index, such as -1 with no selection,
            ' leaves Apsex out of the SET list and keeps its stored value.
            If ComboApsex.SelectedIndex = 0 Then
                Msql &= "Apsex='N', "
            ElseIf ComboApsex.SelectedIndex = 1 Then
                Msql &= "Apsex='M', "
            ElseIf ComboApsex.SelectedIndex = 2 Then
                Msql &= "Apsex='F', "
            End If
            ' Indexes 0 to 4 map to A to E; any other index leaves Aplevel out of the statement
            ' and unchanged.
            If ComboAplevel.SelectedIndex = 0 Then
                Msql &= "Aplevel='A', "
            ElseIf ComboAplevel.SelectedIndex = 1 Then
                Msql &= "Aplevel='B', "
            ElseIf ComboAplevel.SelectedIndex = 2 Then
                Msql &= "Aplevel='C', "
            ElseIf ComboAplevel.SelectedIndex = 3 Then
                Msql &= "Aplevel='D', "
            ElseIf ComboAplevel.SelectedIndex = 4 Then
                Msql &= "Aplevel='E', "
            End If
            ' Numbers are embedded with the invariant culture so the decimal separator is always a
            ' dot; for example 1234.5 becomes 1234.5 even where regional settings would write
            ' 1234,5.
            Msql &= "Apcreditmoney=" & Convert.ToString(TxtApcreditmoney.Value, Globalization.CultureInfo.InvariantCulture) & ", "
            Msql &= "Apcreditday=" & Convert.ToString(TxtApcreditday.Value, Globalization.CultureInfo.InvariantCulture) & ", "
            Msql &= "Apcomments=@Apcomments,"
            Msql &= "Latitude=@Latitude, "
            Msql &= "Longitude=@Longitude,"
            Msql &= "Aptaxid=@Aptaxid,"
            Msql &= "Apbranchcode=@Apbranchcode "
            Msql &= "Where Apcode=@Apcode "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Msql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Aptitle", TxtAptitle.Text)
                .Parameters.AddWithValue("@Apname", TxtApname.Text)
                .Parameters.AddWithValue("@Apcallname", TxtApcallname.Text)
                ' Only the first character of the combo text is stored.
                .Parameters.AddWithValue("@Aptype", Mid(ComboAptype.Text, 1, 1))
                ' Concatenating with an empty string turns a Nothing result into "".
                .Parameters.AddWithValue("@Apgroupcode", "" & GetApgroupcode())
                .Parameters.AddWithValue("@Apaddr1", TxtApaddr1.Text)
                .Parameters.AddWithValue("@Apaddr2", TxtApaddr2.Text)
                .Parameters.AddWithValue("@Apdocaddr1", TxtApdocaddr1.Text)
                .Parameters.AddWithValue("@Apdocaddr2", TxtApdocaddr2.Text)
                .Parameters.AddWithValue("@Apemail", TxtApemail.Text)
                .Parameters.AddWithValue("@Apwebsite", TxtApwebsite.Text)
                .Parameters.AddWithValue("@Apbirthday", TxtApbirthday.Text)
                .Parameters.AddWithValue("@Apcomments", TxtApcomments.Text)
                .Parameters.AddWithValue("@Latitude", TxtLatitude.Text)
                .Parameters.AddWithValue("@Longitude", TxtLongitude.Text)
                .Parameters.AddWithValue("@Aptaxid", TxtAptaxid.Text)
                .Parameters.AddWithValue("@Apbranchcode", TxtApbranchcode.Text)
                ' Parameters are added in the same order they appear in the statement, because the
                ' OleDb provider binds them by position rather than by name.
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                .ExecuteNonQuery()
            End With

            ' The picture is written separately because each provider needs its own binary type:
            ' Binary for OleDb, Image for SQL Server, LongBlob for MySQL.
            Select Case myDatabasetype
                Case 0
                    Msql = "Update Apcode Set "
                    ' For OleDb these names bind by position in the order added: picture first,
                    ' then code.
                    Msql &= "Appicture=Appictures "
                    Msql &= "Where Apcode=Apcodes "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Msql
                        .Connection = myConn
                        .Parameters.Clear()

                        ' Three sources in order: bytes of a newly chosen file, DBNull when the
                        ' picture box is empty, otherwise the bytes already kept in mBitConvert.
                        If mPathfile.Length > 0 Then
                            ' The parameter size is the byte count, so the full file is sent.
                            .Parameters.Add("Appictures", myDbType.Binary, Mfilename.Length).Value = Mfilename
                        ElseIf Picture.Image Is Nothing Then
                            .Parameters.Add("Appictures", myDbType.Binary).Value = DBNull.Value
                        Else
                            .Parameters.Add("Appictures", myDbType.Binary, mBitConvert.Length).Value = mBitConvert
                        End If

                        .Parameters.Add("Apcodes", myDbType.VarChar, 30).Value = TxtApcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                Case 1
                    Msql = "Update Apcode Set "
                    Msql &= "Appicture=@Appictures "
                    Msql &= "Where Apcode=@Apcodes "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Msql
                        .Connection = myConn
                        .Parameters.Clear()

                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Appictures", myDbType.Image, Mfilename.Length).Value = Mfilename
                        ElseIf Picture.Image Is Nothing Then
                            .Parameters.Add("@Appictures", myDbType.Image).Value = DBNull.Value
                        Else
                            .Parameters.Add("@Appictures", myDbType.Image, mBitConvert.Length).Value = mBitConvert
                        End If

                        .Parameters.Add("@Apcodes", myDbType.VarChar, 30).Value = TxtApcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                Case 2
                    Msql = "Update Apcode Set "
                    Msql &= "Appicture=@Appictures "
                    Msql &= "Where Apcode=@Apcodes "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Msql
                        .Connection = myConn
                        .Parameters.Clear()

                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Appictures", myDbType.LongBlob, Mfilename.Length).Value = Mfilename
                        ElseIf Picture.Image Is Nothing Then
                            .Parameters.Add("@Appictures", myDbType.LongBlob).Value = DBNull.Value
                        Else
                            .Parameters.Add("@Appictures", myDbType.LongBlob, mBitConvert.Length).Value = mBitConvert
                        End If

                        .Parameters.Add("@Apcodes", myDbType.VarChar, 30).Value = TxtApcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
            End Select

            ' Phone rows are replaced rather than merged: all rows for the code are deleted, then
            ' the grid is reinserted, so an empty grid leaves none.
            Msql = "Delete From Apphone "
            Msql &= "Where Apcode=@Apcode"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Msql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                .ExecuteNonQuery()
            End With

            ' The loop reads through GetFocusedRowCellValue, so focus starts on the first row and
            ' moves down one row per pass to visit every row.
            GridView.MoveFirst()

            For i = 0 To GridView.RowCount - 1
                ' Rows with a blank phone number are skipped instead of inserted.
                If Trim(GridView.GetFocusedRowCellValue("Apphoneno")).Length > 0 Then
                    Msql = "Insert Into Apphone(Apcode,Apphonetype,Apphoneno,Apphoneext)"
                    Msql &= " Values (@Apcode,"
                    Msql &= "@Apphonetype,"
                    Msql &= "@Apphoneno,"
                    Msql &= "@Apphoneext)"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Msql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                        ' Only the first character of the phone type text is stored.
                        .Parameters.AddWithValue("@Apphonetype", Mid(GridView.GetFocusedRowCellValue("Apphonetype"), 1, 1))
                        .Parameters.AddWithValue("@Apphoneno", "" & GridView.GetFocusedRowCellValue("Apphoneno"))
                        .Parameters.AddWithValue("@Apphoneext", "" & GridView.GetFocusedRowCellValue("Apphoneext"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next


            ' Returns the phone grid's focus to its first row after the walk.
            GridView.MoveFirst()

            ' Contact rows follow the same delete-then-reinsert rule as the phones.
            Msql = "Delete From Apcontact "
            Msql &= "Where Apcode=@Apcode"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Msql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                .ExecuteNonQuery()
            End With

            GridViewContact.MoveFirst()

            For i = 0 To GridViewContact.RowCount - 1
                ' Rows with a blank contact name are skipped.
                If Trim(GridViewContact.GetFocusedRowCellValue("Apcontactname")).Length > 0 Then
                    Msql = "Insert Into Apcontact(Apcode,Apcontacttitle,Apcontactname,Apcontactposition,Apcontactbirthday,"
                    Msql &= "Apcontacttel,Apcontactemail)"
                    Msql &= " Values (@Apcode,"
                    Msql &= "@Apcontacttitle,"
                    Msql &= "@Apcontactname,"
                    Msql &= "@Apcontactposition,"
                    Msql &= "@Apcontactbirthday,"
                    Msql &= "@Apcontacttel,"
                    Msql &= "@Apcontactemail)"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Msql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                        .Parameters.AddWithValue("@Apcontacttitle", "" & GridViewContact.GetFocusedRowCellValue("Apcontacttitle"))
                        .Parameters.AddWithValue("@Apcontactname", "" & GridViewContact.GetFocusedRowCellValue("Apcontactname"))
                        .Parameters.AddWithValue("@Apcontactposition", "" & GridViewContact.GetFocusedRowCellValue("Apcontactposition"))
                        ' The birthday is passed as text, exactly as the grid cell shows it.
                        .Parameters.AddWithValue("@Apcontactbirthday", "" & GridViewContact.GetFocusedRowCellValue("Apcontactbirthday"))
                        .Parameters.AddWithValue("@Apcontacttel", "" & GridViewContact.GetFocusedRowCellValue("Apcontacttel"))
                        .Parameters.AddWithValue("@Apcontactemail", "" & GridViewContact.GetFocusedRowCellValue("Apcontactemail"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewContact.MoveNext()
            Next
            GridViewContact.MoveFirst()

            ' Nothing written above is visible to other connections until this commit.
            myTr.Commit()
            myConn.Close()

            GridView.MoveFirst()

            ' When myClearText is "Y", the form is emptied after a successful save.
            If myClearText = "Y" Then
                ClearText()
            End If
            ' Reset only on success; an error leaves mChkrundoc as it was.
            mChkrundoc = "N"
        Catch Ex As Exception
            MessageBox.Show(mErrorMsg & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped in its own Try because it can itself throw, for example when the
            ' failure happened before the transaction began; it is swallowed so the user sees only
            ' the original error.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every exit from the Try, including not found and errors, so the caption
            ' always returns to Add mode.
            Text = SetMode(mFormtext, "Add")
            ' Closing a connection that is already closed does nothing, so this is harmless after
            ' the earlier closes.
            myConn.Close()
        End Try

    End Sub

End Class
