' Saves a new supplier-style record from the form into the Apcode table, together with its
' picture, phone rows and contact rows, all inside one transaction. AddData picks OleDb, SqlClient
' or MySQL objects from myDatabasetype and can take the next code from the Docno counter. It
' rejects a duplicate code, then inserts the main row as concatenated SQL. The picture follows as
' a parameterized update, then one insert runs per grid row, and the transaction commits. QuoteSql
' escapes every text value placed inside those literals.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO


Partial Public Class Frm_apcode
    Inherits Form

    Private Sub AddData()
        '--------------------------------------------------------------------------------------------
        Dim mySql As String
        ' Filled only when mPathfile is non-empty; the picture update reads it only under that
        ' same condition.
        Dim myBuffer() As Byte
        Dim i As Integer
        ' New counter value that is written back to Docno after a code is generated.
        Dim mRunNo As Integer
        '--------------------------------------------------------------------------------------------
        ' Check can add or not
        If mCanadd = "N" Then
            ' mCanadd of "N" leaves without any message.
            Exit Sub
        End If
        '--------------------------------------------------------------------------------------------
        If Trim(TxtApcode.Text).Length = 0 Then
            ' The code is trimmed before the check, so a code of only spaces counts as empty.
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        '--------------------------------------------------------------------------------------------
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            ' Answering No stops before any connection is opened.
            Exit Sub
        End If
        '-------------------------------------------------------------------------------------------
        ' open command
        Select Case myDatabasetype
            ' 0 selects OleDb, 1 SqlClient and 2 MySQL; any other value leaves myConn, myCmd and
            ' myDbType as they were.
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
                ' myDbType is only used below to reach provider type members such as Binary,
                ' Image, LongBlob and VarChar, so each case must pair it with the matching
                ' provider.
                myDbType = New OleDbType
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select
        '---------------------------------------------------------------------------------------------
        mySql = ""
        '--------------------------------------------------------------------------------------------
        Try
            '------------------------------------------------
            ' Open Connection
            '------------------------------------------------
            With myConn
                ' A connection left open is closed first, because ADO.NET does not allow the
                ' connection string to change while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------------------
            ' Check Run Document 
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '-------------------------------------------------
            If myRunDoc = "Y" Then
                ' A code is generated only when both flags are "Y"; mChkrundoc is set back to "N"
                ' after a successful save.
                If mChkrundoc = "Y" Then
                    mySql = "Select * From Docno "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    ' HasRows reports whether the query returned rows, whatever Read found.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Overwrites the typed code: the stored Apdocrun plus one (41 becomes 42)
                        ' goes through RunDigit and is appended to the trimmed Apdocref prefix.
                        TxtApcode.Text = Trim(mySqldr.Item("Apdocref")) & RunDigit(mySqldr.Item("Apdocrun") + 1)
                        mRunNo = mySqldr.Item("Apdocrun")
                        mRunNo = mRunNo + 1
                        ' The reader is closed before ExecuteNonQuery because the connection
                        ' cannot run a second command while a reader is open.
                        mySqldr.Close()
                        ' Runs inside the transaction, so a later failure and rollback also undo
                        ' the counter increment.
                        mySql = "Update Docno Set Apdocrun=" & mRunNo & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    ' Also covers the path with no Docno row, where the reader is still open.
                    mySqldr.Close()
                End If
            End If
            '-------------------------------------------------
            ' Check Duplice Information
            '-------------------------------------------------
            mySql = "Select * From  Apcode Where Apcode='" & QuoteSql(TxtApcode.Text) & "'"
            ' Runs in the same transaction, so it checks the code that may just have been
            ' generated.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Exit Sub inside Try still runs the Finally block, which resets the title and
                ' closes the connection again.
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            '----------------------------------------------------
            'Read Picture convert to bytes
            If Trim(mPathfile).Length > 0 Then
                ' Loads the selected image file into memory so it can be sent as a binary
                ' parameter.
                myBuffer = File.ReadAllBytes(mPathfile)
            End If
            '------------------------------------------------
            mySql = "Insert Into  Apcode (Apcode,Aptitle,Apname,Apcallname,Aptype,Apgroupcode,Apaddr1,Apaddr2,Apdocaddr1,Apdocaddr2,Apemail,"
            mySql &= " Apwebsite,Apbirthday,Apsex,Aplevel,Apcreditmoney,Apcreditday,Apcomments,Latitude,Longitude,Aptaxid,Apbranchcode) "
            ' The values must follow the 22-column list in the same order; a missing or extra
            ' value makes the insert fail.
            mySql = mySql & " Values( '" & QuoteSql(TxtApcode.Text) & "', "
            mySql = mySql & "'" & QuoteSql(TxtAptitle.Text) & "', "
            mySql = mySql & "'" & QuoteSql(TxtApname.Text) & "', "
            mySql = mySql & "'" & QuoteSql(TxtApcallname.Text) & "', "
            ' Only the first character of the combo text is stored.
            mySql = mySql & "'" & QuoteSql(Mid(ComboAptype.Text, 1, 1)) & "', "
            mySql = mySql & "'" & QuoteSql(GetApgroupcode()) & "', "
            mySql = mySql & "'" & QuoteSql(TxtApaddr1.Text) & "', "
            mySql = mySql & "'" & QuoteSql(TxtApaddr2.Text) & "', "
            mySql = mySql & "'" & QuoteSql(TxtApdocaddr1.Text) & "', "
            mySql = mySql & "'" & QuoteSql(TxtApdocaddr2.Text) & "', "
            mySql = mySql & "'" & QuoteSql(TxtApemail.Text) & "', "
            mySql = mySql & "'" & QuoteSql(TxtApwebsite.Text) & "', "
            mySql = mySql & "'" & QuoteSql(TxtApbirthday.Text) & "', "
            ' Selected index 0, 1 and 2 is stored as N, M and F.
            If ComboApsex.SelectedIndex = 0 Then
                mySql = mySql & "'N', "
            ElseIf ComboApsex.SelectedIndex = 1 Then
                mySql = mySql & "'M', "
            ElseIf ComboApsex.SelectedIndex = 2 Then
                mySql = mySql & "'F', "
            End If
            ' Selected index 0 to 4 is stored as A to E.
            If ComboAplevel.SelectedIndex = 0 Then
                mySql = mySql & "'A', "
            ElseIf ComboAplevel.SelectedIndex = 1 Then
                mySql = mySql & "'B', "
            ElseIf ComboAplevel.SelectedIndex = 2 Then
                mySql = mySql & "'C', "
            ElseIf ComboAplevel.SelectedIndex = 3 Then
                mySql = mySql & "'D', "
            ElseIf ComboAplevel.SelectedIndex = 4 Then
                mySql = mySql & "'E', "
            End If

            ' Numbers are written unquoted with the invariant culture, so 1500.5 stays "1500.5"
            ' and not "1500,5" under a comma-decimal culture.
            mySql = mySql & "" & Convert.ToString(TxtApcreditmoney.Value, Globalization.CultureInfo.InvariantCulture) & ", "
            mySql = mySql & "" & Convert.ToString(TxtApcreditday.Value, Globalization.CultureInfo.InvariantCulture) & ", "
            mySql = mySql & "'" & QuoteSql(TxtApcomments.Text) & "',"
            mySql = mySql & "'" & QuoteSql(TxtLatitude.Text) & "',"
            mySql = mySql & "'" & QuoteSql(TxtLongitude.Text) & "',"
            mySql = mySql & "'" & QuoteSql(TxtAptaxid.Text) & "',"
            mySql = mySql & "'" & QuoteSql(TxtApbranchcode.Text) & "')"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            '----------------------------------------------------
            Select Case myDatabasetype
                ' The picture is written by a separate parameterized update, because binary data
                ' cannot be placed into the concatenated insert text.
                Case 0
                    mySql = "Update Apcode Set "
                    mySql &= "Appicture=Appictures "
                    mySql &= "Where Apcode=Apcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        ' There are three sources: the file bytes, DBNull when the picture box is
                        ' empty, or the bytes already held in mBitConvert.
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("Appictures", myDbType.Binary, myBuffer.Length).Value = myBuffer
                        Else
                            If Picture.Image Is Nothing Then
                                .Parameters.Add("Appictures", myDbType.Binary).Value = DBNull.Value
                            Else
                                .Parameters.Add("Appictures", myDbType.Binary, mBitConvert.Length).Value = mBitConvert
                            End If

                        End If
                        ' OleDb binds parameters by position, so Appictures must be added before
                        ' Apcodes to match their order in the statement.
                        .Parameters.Add("Apcodes", myDbType.VarChar, 30).Value = TxtApcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                Case 1
                    mySql = "Update Apcode Set "
                    mySql &= "Appicture=@Appictures "
                    mySql &= "Where Apcode=@Apcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        If mPathfile.Length > 0 Then
                            ' SqlClient binds by name, so the @ names must match the statement
                            ' text.
                            .Parameters.Add("@Appictures", myDbType.Image, myBuffer.Length).Value = myBuffer
                        Else
                            If Picture.Image Is Nothing Then
                                .Parameters.Add("@Appictures", myDbType.Image).Value = DBNull.Value
                            Else
                                .Parameters.Add("@Appictures", myDbType.Image, mBitConvert.Length).Value = mBitConvert
                            End If
                        End If
                        .Parameters.Add("@Apcodes", myDbType.VarChar, 30).Value = TxtApcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                Case 2
                    mySql = "Update Apcode Set "
                    mySql &= "Appicture=@Appictures "
                    mySql &= "Where Apcode=@Apcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        If mPathfile.Length > 0 Then
                            ' MySQL stores the picture as LongBlob.
                            .Parameters.Add("@Appictures", myDbType.LongBlob, myBuffer.Length).Value = myBuffer
                        Else
                            If Picture.Image Is Nothing Then
                                .Parameters.Add("@Appictures", myDbType.LongBlob).Value = DBNull.Value
                            Else
                                .Parameters.Add("@Appictures", myDbType.LongBlob, mBitConvert.Length).Value = mBitConvert
                            End If
                        End If
                        .Parameters.Add("@Apcodes", myDbType.VarChar, 30).Value = TxtApcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
            End Select
            '--------------------------------------------------------------------------------------------
            GridView.MoveFirst()
            ' GetFocusedRowCellValue reads the focused row, so the loop moves focus one row each
            ' pass instead of indexing by i.
            For i = 0 To GridView.RowCount - 1
                ' Rows whose phone number is blank after trimming are skipped.
                If Trim(GridView.GetFocusedRowCellValue("Apphoneno")).Length > 0 Then
                    mySql = "Insert Into Apphone(Apcode,Apphonetype,Apphoneno,Apphoneext)"
                    mySql = mySql & " Values ('" & QuoteSql(TxtApcode.Text) & "',"
                    ' Only the first character of the phone type is stored.
                    mySql = mySql & "'" & QuoteSql(Mid(GridView.GetFocusedRowCellValue("Apphonetype"), 1, 1)) & "',"
                    mySql = mySql & "'" & QuoteSql(GridView.GetFocusedRowCellValue("Apphoneno")) & "',"
                    mySql = mySql & "'" & QuoteSql(GridView.GetFocusedRowCellValue("Apphoneext")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next i
            ' Focus goes back to the first row after the walk.
            GridView.MoveFirst()
            '----------------------------------------------------------------------------------------------------
            GridViewContact.MoveFirst()
            For i = 0 To GridViewContact.RowCount - 1
                ' Uses ToString without Trim, so a name of only spaces is still inserted.
                If GridViewContact.GetFocusedRowCellValue("Apcontactname").ToString.Length > 0 Then
                    mySql = "Insert Into Apcontact(Apcode,Apcontacttitle,Apcontactname,Apcontactposition,Apcontactbirthday,"
                    mySql &= "Apcontacttel,Apcontactemail)"
                    mySql = mySql & " Values ('" & QuoteSql(TxtApcode.Text) & "',"
                    mySql = mySql & "'" & QuoteSql(GridViewContact.GetFocusedRowCellValue("Apcontacttitle")) & "',"
                    mySql = mySql & "'" & QuoteSql(GridViewContact.GetFocusedRowCellValue("Apcontactname")) & "',"
                    mySql = mySql & "'" & QuoteSql(GridViewContact.GetFocusedRowCellValue("Apcontactposition")) & "',"
                    mySql = mySql & "'" & QuoteSql(GridViewContact.GetFocusedRowCellValue("Apcontactbirthday")) & "',"
                    mySql = mySql & "'" & QuoteSql(GridViewContact.GetFocusedRowCellValue("Apcontacttel")) & "',"
                    mySql = mySql & "'" & QuoteSql(GridViewContact.GetFocusedRowCellValue("Apcontactemail")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewContact.MoveNext()
            Next i
            GridViewContact.MoveFirst()

            ' ----------------------------------------------------
            ' Commit and Close Connection
            myTr.Commit()
            ' The connection is closed right after commit; Finally closes it again.
            myConn.Close()

            ' myClearText of "Y" empties the form for the next entry.
            If myClearText = "Y" Then
                ClearText()
            End If
            ' Makes the next add reuse the typed code unless code generation is requested again.
            mChkrundoc = "N"
        Catch ex As Exception
            ' The exception text is appended to mErrorMsg for the user.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' Wrapped so that a rollback failure is swallowed, for example when the error came
                ' before BeginTransaction.
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every path, including the duplicate exit, and resets the form title to add
            ' mode through SetMode.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    ' Escapes a value for use inside a quoted SQL literal
    Private Function QuoteSql(ByVal value As Object) As String
        ' Nothing and DBNull become an empty string, so a null grid cell is written as ''.
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        ' Doubling quotes keeps the value inside its literal: O'Neil becomes O''Neil.
        Dim result As String = CStr(value).Replace("'", "''")
        ' MySQL treats a backslash in string literals as an escape character by default, so C:\x
        ' is sent as C:\\x.
        If myDatabasetype = 2 Then result = result.Replace("\", "\\")
        Return result
    End Function
End Class
