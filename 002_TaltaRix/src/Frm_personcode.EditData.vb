' Saves edits to one person record. After a permission check, a non-empty code and a user
' confirmation, it opens a fresh connection for the chosen provider (0 OleDb, 1 SQL Server, 2
' MySQL) and begins a read-committed transaction. Every statement then runs through the shared
' command myCmd in a fixed order: confirm the record exists, update the text fields, update the
' picture, delete the person's phone rows and reinsert them from the grid, then commit. SqlParam
' builds the placeholders so the text statements work on each provider, while the picture update
' spells out each provider's parameters by hand. An exception shows a message and rolls back.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Net 'inet
Imports Microsoft.Win32

Partial Public Class Frm_personcode
    Inherits System.Windows.Forms.Form

    Private Function SqlParam(ByVal name As String, ByVal value As Object) As String
        If myDatabasetype = 0 Then
            myCmd.Parameters.AddWithValue(name, value)
            Return "?"
        End If
        myCmd.Parameters.AddWithValue("@" & name, value)
        Return "@" & name
    End Function

    Private Sub EditData()
        ' A value of "N" in mCanedit makes the edit a silent no-op, with no message shown.
        If mCanedit = "N" Then
            Exit Sub
        End If

        ' The person code is the key for every statement below, so an empty code stops before any
        ' connection is opened.
        If TxtPersoncode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Fresh connection and command objects are created on each call; a myDatabasetype other
        ' than 0, 1 or 2 leaves whatever objects were assigned before.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
                myDbType = New OleDb.OleDbType
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select

        Dim mysql As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' An open connection is closed first because its connection string cannot be
                ' reassigned while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every command below is bound to this transaction, so the field update, picture
            ' change and phone replacement either all commit or all roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Parameters are cleared before each statement because myCmd is reused, and leftover
            ' parameters would be sent with the next statement and shift OleDb's positional
            ' binding.
            myCmd.Parameters.Clear()
            mysql = "Select * From Personcode Where Personcode=" + SqlParam("Personcode", TxtPersoncode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            ' A code with no matching record shows the not-found message and stops; this Exit Sub
            ' still runs the Finally block, which resets the form title to Add mode.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            ' The placeholders are created in the order they appear in the text, Persontitle
            ' through Passwords and then the key, which keeps OleDb's positional ? parameters
            ' aligned.
            myCmd.Parameters.Clear()
            mysql = "Update Personcode Set "
            mysql += "Persontitle=" + SqlParam("Persontitle", TxtPersontitle.Text) + ","
            mysql += "Personname=" + SqlParam("Personname", TxtPersonname.Text) + ","
            mysql += "Personnickname=" + SqlParam("Personnickname", TxtPersonnickname.Text) + ","
            mysql += "Depart=" + SqlParam("Depart", TxtDepart.Text) + ","
            mysql += "Positions=" + SqlParam("Positions", TxtPositions.Text) + ","
            mysql += "Personaddr1=" + SqlParam("Personaddr1", TxtPersonaddr1.Text) + ","
            mysql += "Personaddr2=" + SqlParam("Personaddr2", TxtPersonaddr2.Text) + ","
            mysql += "Personlawaddr1=" + SqlParam("Personlawaddr1", TxtPersonlawaddr1.Text) + ","
            mysql += "Personlawaddr2=" + SqlParam("Personlawaddr2", TxtPersonlawaddr2.Text) + ","
            mysql += "Personmail=" + SqlParam("Personmail", TxtPersonmail.Text) + ","
            ' Prguser is written as a literal, so it adds no parameter. With no selection (index
            ' -1) or any index above 1, the column is left out of the SET list and keeps its
            ' stored value.
            If ComboPrguser.SelectedIndex = 0 Then
                mysql += "Prguser='Y',"
            ElseIf ComboPrguser.SelectedIndex = 1 Then
                mysql += "Prguser='N',"
            End If
            mysql += "Passwords=" + SqlParam("Passwords", TxtPasswords.Text) + " "
            mysql += "Where Personcode=" + SqlParam("Personcode", TxtPersoncode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The picture update is built per provider because each needs its own binary parameter
            ' type: Binary for OleDb, image for SQL Server and LongBlob for MySQL.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype

                Case 0
                    Dim personpictureBlob As Byte()

                    ' A path that is blank after trimming means no new file was chosen, so no file
                    ' is read.
                    If Trim(mPathfile).Length > 0 Then
                        personpictureBlob = IO.File.ReadAllBytes(mPathfile)
                    End If

                    ' For OleDb the two parameters are added picture first, then code, matching
                    ' the order their names appear in the statement.
                    mysql = "Update Personcode Set "
                    mysql += "Personpicture=Personpictures "
                    mysql += "Where Personcode=Personcodes"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn

                        ' The picture value has three cases: the chosen file's bytes; DBNull to
                        ' clear the column when the picture box is empty; or the bytes already
                        ' held in mBitConvert when the existing image is kept.
                        If Trim(mPathfile).Length > 0 Then
                            With .Parameters.Add("Personpictures", myDbType.Binary, personpictureBlob.Length)
                                .Value = personpictureBlob
                            End With
                        Else
                            If Picture.Image Is Nothing Then
                                With .Parameters.Add("Personpictures", myDbType.Binary)
                                    .Value = DBNull.Value
                                End With
                            Else
                                With .Parameters.Add("Personpictures", myDbType.Binary, mBitConvert.Length)
                                    .Value = mBitConvert
                                End With
                            End If
                        End If

                        ' The key parameter is sized to 30 characters, the same in all three
                        ' provider branches.
                        With .Parameters.Add("Personcodes", myDbType.VarChar, 30)
                            .Value = TxtPersoncode.Text
                        End With

                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                Case 1

                    ' This branch makes the same three-way picture choice as the OleDb branch,
                    ' using named @ parameters.
                    Dim personpictureBlob As Byte()

                    If Trim(mPathfile).Length > 0 Then
                        personpictureBlob = IO.File.ReadAllBytes(mPathfile)
                    End If

                    mysql = "Update Personcode Set "
                    mysql += "Personpicture=@Personpictures "
                    mysql += "Where Personcode=@Personcodes"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn

                        If Trim(mPathfile).Length > 0 Then
                            With .Parameters.Add("@Personpictures", myDbType.image, personpictureBlob.Length)
                                .Value = personpictureBlob
                            End With
                        Else
                            If Picture.Image Is Nothing Then
                                With .Parameters.Add("@Personpictures", myDbType.image)
                                    .Value = DBNull.Value
                                End With
                            Else
                                With .Parameters.Add("@Personpictures", myDbType.image, mBitConvert.Length)
                                    .Value = mBitConvert
                                End With
                            End If
                        End If

                        With .Parameters.Add("@Personcodes", myDbType.VarChar, 30)
                            .Value = TxtPersoncode.Text
                        End With

                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                Case 2

                    Dim personpictureBlob As Byte()

                    If Trim(mPathfile).Length > 0 Then
                        personpictureBlob = IO.File.ReadAllBytes(mPathfile)
                    End If

                    mysql = "Update Personcode Set "
                    mysql += "Personpicture=@Personpictures "
                    mysql += "Where Personcode=@Personcodes"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn

                        If Trim(mPathfile).Length > 0 Then
                            With .Parameters.Add("@Personpictures", myDbType.LongBlob, personpictureBlob.Length)
                                .Value = personpictureBlob
                            End With
                        Else
                            If Picture.Image Is Nothing Then
                                With .Parameters.Add("@Personpictures", myDbType.LongBlob)
                                    .Value = DBNull.Value
                                End With
                            Else
                                With .Parameters.Add("@Personpictures", myDbType.LongBlob, mBitConvert.Length)
                                    .Value = mBitConvert
                                End With
                            End If
                        End If

                        With .Parameters.Add("@Personcodes", myDbType.VarChar, 30)
                            .Value = TxtPersoncode.Text
                        End With

                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

            End Select

            '*********************************
            ' Delete Personphone
            '*********************************
            myCmd.Parameters.Clear()
            ' Phone rows are replaced wholesale: every existing row for this person is deleted and
            ' the grid's rows are inserted afresh, so a phone removed from the grid also
            ' disappears from the table.
            mysql = "Delete From Personphone "
            mysql += "Where Personcode=" + SqlParam("Personcode", TxtPersoncode.Text) + " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            '****************************
            'insert Personphone
            '****************************
            GridView.MoveFirst()
            ' The loop reads values from the focused row and moves focus with MoveNext at the end
            ' of each pass, so after MoveFirst it walks rows 0 to RowCount-1 in order. Rows whose
            ' phone number is blank after trimming are skipped.
            For il As Integer = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Personphoneno")).Length > 0 Then

                    myCmd.Parameters.Clear()
                    mysql = "Insert Into Personphone "
                    mysql += "(Personcode,Personphonetype,Personphoneno,Personphoneext) "
                    mysql += "Values (" + SqlParam("Personcode", TxtPersoncode.Text) + ","

                    ' Only the first character of the phone type is stored, so a type of "Mobile"
                    ' becomes "M". Appending an empty string to the number and extension passes
                    ' them as strings.
                    mysql += SqlParam("Personphonetype", Mid(GridView.GetFocusedRowCellValue("Personphonetype"), 1, 1)) & ","
                    mysql &= SqlParam("Personphoneno", GridView.GetFocusedRowCellValue("Personphoneno") & "") & ","
                    mysql &= SqlParam("Personphoneext", GridView.GetFocusedRowCellValue("Personphoneext") & "") & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                End If
                GridView.MoveNext()
            Next il
            ' Focus returns to the first grid row once every row has been written.
            GridView.MoveFirst()

            ' Nothing is saved until this commit; a failure in any earlier statement reaches the
            ' Catch and rolls all of it back.
            myTr.Commit()

            myConn.Close()

            ' The form is cleared only when myClearText is "Y", and mChkrundoc is reset to "N"
            ' after a successful save.
            If myClearText = "Y" Then ClearText()
            mChkrundoc = "N"

        Catch myException As Exception
            MessageBox.Show(mErrorMsg + myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped in its own Try with an empty Catch, so a failure while rolling
            ' back, such as when no transaction was started, does not raise a second exception.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs after success, failure or the not-found exit. The title is reset to Add
            ' mode through SetMode and the connection is closed.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

End Class
