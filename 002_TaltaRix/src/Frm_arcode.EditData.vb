' Saves the form's edits to an existing Arcode record and rebuilds its Arphone and Arcontact child
' rows, all inside one ReadCommitted transaction on a connection of the provider picked by
' myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL). EditData checks permission, input and user
' confirmation, and confirms the record exists. It then runs a text UPDATE of the plain fields, a
' parameterised UPDATE of the picture, delete-then-insert of child rows taken from the two grids,
' and a log entry, all through the same transaction before committing. Text values go into the SQL
' through SqlQuote, which escapes them for the provider. Once the database work starts, the form
' title is reset to Add mode whether the save succeeds, fails or finds no record.
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects the form's fields to be filled already; mPathfile, mBitConvert and Arpicture decide
    ''' the stored picture, and myClearText decides whether the form is emptied afterwards.
    ''' </summary>
    Private Sub EditData()
        ' An edit permission of "N" makes the method return silently; any other value lets it
        ' continue.
        If mCanedit = "N" Then
            Exit Sub
        End If

        ' A blank or whitespace-only code is rejected because every statement below is keyed on
        ' it.
        If Trim(TxtArcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        '--------- Open Database Connection ---------

        Select Case myDatabasetype
            ' Fresh provider objects are created on each call; myDbType is used only to reach that
            ' provider's type enumeration for the picture parameter below.
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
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

        Dim mySQL As String = ""

        Try

            With myConn
                ' Closing first lets ConnectionString be reassigned, which ADO.NET allows only on
                ' a closed connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                ' Every command below is attached to this transaction, so the update, child rows
                ' and log entry commit or roll back together.
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With

            'Check found

            mySQL = "Select * From Arcode Where Arcode='" & SqlQuote(TxtArcode.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' When no row matches, the method leaves before writing anything; the Finally block
            ' still runs, resetting the title and closing the connection.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before this connection runs another command; SqlClient
            ' without multiple active result sets and MySQL both refuse a second command while a
            ' reader is open.
            mySqldr.Close()

            Dim mPictures() As Byte

            ' A nonempty mPathfile means a new image file was chosen; its bytes are read inside
            ' the Try, so a file that cannot be read rolls the edit back.
            If Trim(mPathfile).Length > 0 Then
                mPictures = System.IO.File.ReadAllBytes(mPathfile)
            End If

            '--------- Update Data To Table Arcode ---------

            mySQL = "Update  Arcode Set "
            ' Each text value goes through SqlQuote and is wrapped in single quotes, so a value
            ' such as it's is written as 'it''s'.
            mySQL = mySQL & "Artitle='" & SqlQuote(TxtArtitle.Text) & "',"
            mySQL = mySQL & "Arname='" & SqlQuote(TxtArname.Text) & "',"
            mySQL = mySQL & "Arcallname='" & SqlQuote(TxtArcallname.Text) & "',"
            ' Only the first character of the combo text is stored, so an entry beginning with M
            ' saves M; the same applies to sex, level and price type below.
            mySQL = mySQL & "Artype='" & SqlQuote(Mid(ComboArtype.Text, 1, 1)) & "',"
            mySQL = mySQL & "Argroupcode='" & SqlQuote(GetArgroupcode()) & "',"
            mySQL = mySQL & "Araddr1='" & SqlQuote(TxtAraddr1.Text) & "',"
            mySQL = mySQL & "Araddr2='" & SqlQuote(TxtAraddr2.Text) & "',"
            mySQL = mySQL & "Ardocaddr1='" & SqlQuote(TxtArdocaddr1.Text) & "',"
            mySQL = mySQL & "Ardocaddr2='" & SqlQuote(TxtArdocaddr2.Text) & "',"
            mySQL = mySQL & "Aremail='" & SqlQuote(TxtAremail.Text) & "',"
            mySQL = mySQL & "Arwebsite='" & SqlQuote(TxtArwebsite.Text) & "',"
            mySQL = mySQL & "Arbirthday='" & SqlQuote(TxtArbirthday.Text) & "',"
            mySQL = mySQL & "Arsex='" & SqlQuote(Mid(ComboArsex.Text, 1, 1)) & "',"
            mySQL = mySQL & "Arlevel='" & SqlQuote(Mid(ComboArlevel.Text, 1, 1)) & "',"
            mySQL = mySQL & "Arpricetype='" & SqlQuote(Mid(ComboArpricetype.Text, 1, 1)) & "',"
            ' Numbers use the invariant culture, so the decimal separator is always a dot: 1234.5
            ' is written as 1234.5 even where the user's culture would give 1234,5. They are not
            ' quoted.
            mySQL = mySQL & "Arcreditmoney=" & Convert.ToString(TxtArcreditmoney.Value, System.Globalization.CultureInfo.InvariantCulture) & ","
            mySQL = mySQL & "Arcreditday=" & Convert.ToString(TxtArcreditday.Value, System.Globalization.CultureInfo.InvariantCulture) & ","
            mySQL = mySQL & "Arcomments='" & SqlQuote(TxtArcomments.Text) & "',"
            mySQL = mySQL & "Latitude='" & SqlQuote(TxtLatitude.Text) & "',"
            mySQL = mySQL & "Longitude='" & SqlQuote(TxtLongitude.Text) & "',"
            mySQL = mySQL & "Artaxid='" & SqlQuote(TxtArtaxid.Text) & "',"
            ' The last assignment ends with a space instead of a comma, so the Where clause
            ' follows a valid Set list.
            mySQL = mySQL & "Arbranchcode='" & SqlQuote(TxtArbranchcode.Text) & "' "
            mySQL = mySQL & "Where Arcode='" & SqlQuote(TxtArcode.Text) & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The picture is binary, so it is passed as a parameter rather than concatenated; each
            ' branch uses its provider's binary type (OleDbType Binary, SqlDbType Image,
            ' MySqlDbType LongBlob).
            Select Case myDatabasetype
                Case 0
                    ' OleDb binds parameters by position, not by name, so Arpictures must be added
                    ' before Arcodes to match their order in the statement text.
                    mySQL = "Update Arcode Set "
                    mySQL = mySQL & "Arpicture=Arpictures "
                    mySQL = mySQL & "Where Arcode=Arcodes "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn

                        ' A newly chosen file stores its bytes, an empty picture box stores NULL
                        ' to remove the picture, and otherwise the bytes in mBitConvert are
                        ' written back so the current picture is kept.
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("Arpictures", myDbType.Binary, mPictures.Length).Value = mPictures

                        Else
                            If Arpicture.Image Is Nothing Then
                                .Parameters.Add("Arpictures", myDbType.Binary).Value = DBNull.Value
                            Else
                                .Parameters.Add("Arpictures", myDbType.Binary, mBitConvert.Length).Value = mBitConvert
                            End If

                        End If

                        .Parameters.Add("Arcodes", myDbType.VarChar, 30).Value = TxtArcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With
                Case 1
                    mySQL = "Update Arcode Set "
                    mySQL = mySQL & "Arpicture=@Arpictures "
                    mySQL = mySQL & "Where Arcode=@Arcodes "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn

                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Arpictures", myDbType.Image, mPictures.Length).Value = mPictures

                        Else
                            If Arpicture.Image Is Nothing Then
                                .Parameters.Add("@Arpictures", myDbType.Image).Value = DBNull.Value
                            Else
                                .Parameters.Add("@Arpictures", myDbType.Image, mBitConvert.Length).Value = mBitConvert
                            End If

                        End If

                        .Parameters.Add("@Arcodes", myDbType.VarChar, 30).Value = TxtArcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With
                Case 2
                    mySQL = "Update Arcode Set "
                    mySQL = mySQL & "Arpicture=@Arpictures "
                    mySQL = mySQL & "Where Arcode=@Arcodes "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn

                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Arpictures", myDbType.LongBlob, mPictures.Length).Value = mPictures
                        Else
                            If Arpicture.Image Is Nothing Then
                                .Parameters.Add("@Arpictures", myDbType.LongBlob).Value = DBNull.Value
                            Else
                                .Parameters.Add("@Arpictures", myDbType.LongBlob, mBitConvert.Length).Value = mBitConvert
                            End If

                        End If

                        .Parameters.Add("@Arcodes", myDbType.VarChar, 30).Value = TxtArcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With
            End Select

            ' Phone rows are replaced rather than matched: all rows for this code are deleted and
            ' the grid's rows are inserted again, which also drops rows the user removed.
            mySQL = "Delete From Arphone "
            mySQL = mySQL & "Where Arcode='" & SqlQuote(TxtArcode.Text) & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The loop walks the grid by moving its focused row and reads each row through
            ' GetFocusedRowCellValue, running RowCount times from the first row.
            GridView.MoveFirst()
            For X As Integer = 0 To GridView.RowCount - 1
                ' Rows with an empty phone number are skipped, so blank grid lines add nothing.
                If GridView.GetFocusedRowCellValue("Arphoneno").ToString.Length > 0 Then
                    mySQL = "Insert Into Arphone(Arcode,Arphonetype,Arphoneno,Arphoneext)"
                    mySQL = mySQL & " Values ('" & SqlQuote(TxtArcode.Text) & "',"
                    ' Only the first character of the phone type cell is stored.
                    mySQL = mySQL & "'" & SqlQuote(Mid(GridView.GetFocusedRowCellValue("Arphonetype"), 1, 1)) & "',"
                    mySQL = mySQL & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Arphoneno")) & "',"
                    mySQL = mySQL & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Arphoneext")) & "')"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next

            ' Contacts follow the same delete-then-reinsert rule as phones.
            mySQL = "Delete From Arcontact "
            mySQL = mySQL & "Where Arcode='" & SqlQuote(TxtArcode.Text) & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridViewContact.MoveFirst()
            For X As Integer = 0 To GridViewContact.RowCount - 1
                ' A contact is saved only when it has a name.
                If GridViewContact.GetFocusedRowCellValue("Arcontactname").ToString.Length > 0 Then
                    mySQL = "Insert Into Arcontact(Arcode,Arcontacttitle,Arcontactname,Arcontactposition,Arcontactbirthday,"
                    mySQL = mySQL & "Arcontacttel,Arcontactemail)"
                    mySQL = mySQL & " Values ('" & SqlQuote(TxtArcode.Text) & "',"
                    mySQL = mySQL & "'" & SqlQuote(GridViewContact.GetFocusedRowCellValue("Arcontacttitle")) & "',"
                    mySQL = mySQL & "'" & SqlQuote(GridViewContact.GetFocusedRowCellValue("Arcontactname")) & "',"
                    mySQL = mySQL & "'" & SqlQuote(GridViewContact.GetFocusedRowCellValue("Arcontactposition")) & "',"
                    mySQL = mySQL & "'" & SqlQuote(GridViewContact.GetFocusedRowCellValue("Arcontactbirthday")) & "',"
                    mySQL = mySQL & "'" & SqlQuote(GridViewContact.GetFocusedRowCellValue("Arcontacttel")) & "',"
                    mySQL = mySQL & "'" & SqlQuote(GridViewContact.GetFocusedRowCellValue("Arcontactemail")) & "')"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewContact.MoveNext()
            Next

            ' After both walks, focus returns to the first row of each grid.
            GridView.MoveFirst()
            GridViewContact.MoveFirst()

            '--------- Save To odtlog ------------------
            Select Case myDatabasetype
                Case 0
                    ' The log entry uses action "E" and receives the same connection, command and
                    ' transaction, so it is committed or rolled back together with the edit.
                    SaveLogAccess(Me.Text, Me.Name, TxtArcode.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtArcode.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtArcode.Text, "E", "", myConn, myCmd, myTr)
            End Select

            '--------- Commit Transaction  ------------------
            myTr.Commit()
            '--------- Close Connection  ------------------
            myConn.Close()

            ' After a successful save, the form is cleared only when myClearText is "Y".
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            ' The message is the configured error text followed by the exception's own message.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback has its own Try because it can also throw, for example when the failure
            ' came before the transaction began. That error is ignored so the first message
            ' stands.
            Try
                myTr.Rollback()
            Catch
            End Try

        Finally
            ' This runs on success, on failure and on the not-found exit, switching the form title
            ' back to Add mode.
            Text = SetMode(mFormtext, "Add")
            ' Closing again here is harmless when the connection was already closed above.
            myConn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Returns text ready to sit inside single quotes in SQL; Nothing and DBNull become an empty
    ''' string, so a NULL grid cell is stored as ''.
    ''' </summary>
    Private Function SqlQuote(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Dim result As String = CStr(value)
        ' MySQL treats a backslash as an escape character in string literals by default, so
        ' backslashes are doubled first and a\b becomes a\\b; the other providers keep them
        ' unchanged.
        If myDatabasetype = 2 Then result = result.Replace("\", "\\")
        ' Doubling single quotes is the standard SQL escape, so a quote is stored instead of
        ' ending the literal.
        Return result.Replace("'", "''")
    End Function
End Class
