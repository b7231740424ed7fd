' Saves a new customer record (the Arcode table) along with its picture, phone rows and contact
' rows, all in one database transaction. AddData runs a fixed sequence of steps. It checks that
' adding is allowed and that the code is not already used. It may then generate the code from a
' running number in Docno. Next it inserts the main row and updates the Arpicture column. It
' inserts one row per non-empty grid line and writes a log entry, then commits. ParameterMarker,
' AddTextParameter and AddParameter build the placeholder text and values for whichever of the
' three providers myDatabasetype selects. All steps share the form-level myConn, myCmd, myTr and
' mySqldr objects.
Imports System.IO

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is written unless three checks pass in order: the add right in mCanadd, a non-blank
    ''' TxtArcode, and a Yes to the confirmation. The code box must be filled even when a running
    ''' number will replace it later.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then
            Exit Sub
        End If
        If Trim(TxtArcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The shared connection, command and column-type enum are created to match the provider: 0
        ' for OleDb, 1 for SQL Server, 2 for MySQL. Any other value leaves the previous objects in
        ' place.
        Select Case myDatabasetype
            Case 0 ''ORACLE
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
                myDbType = New OleDbType
            Case 1 ''SQL SERVER
                myConn = New SqlConnection
                myCmd = New SqlCommand
                myDbType = New SqlDbType
            Case 2 ''MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select

        Dim mSql As String = ""
        Try
            With myConn
                ' An open connection is closed first because ADO.NET does not allow the connection
                ' string to change while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every command below sets Transaction to this object, so the customer row, picture,
            ' phones, contacts, log entry and Docno counter commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From Arcode Where Arcode=" & ParameterMarker("Arcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddTextParameter("Arcode", TxtArcode.Text)
                ' Parameter values must be added after Parameters.Clear and in the same order as
                ' the markers. With OleDb the "?" markers are matched by position, not by name.
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Any existing row with the same code stops the add before anything is written. The
            ' Finally block closes the connection again, which has no further effect.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader has to be closed before the same connection can run another command.
            mySqldr.Close()
            myCmd.Parameters.Clear()

            Dim mBitFile As Byte()
            ' The file bytes are read only when a picture path was chosen. They are used in the
            ' picture update further down.
            If Trim(mPathfile).Length > 0 Then
                mBitFile = System.IO.File.ReadAllBytes(mPathfile)
            End If

            ' The code is replaced by a generated one only when both flags are "Y". For example,
            ' if Ardocref is "AR" and Ardocrun is 41, the new code is "AR" followed by
            ' RunDigit(42), and the counter is saved as 42.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mSql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtArcode.Text = mySqldr.Item("Ardocref") & RunDigit(mySqldr.Item("Ardocrun") + 1)
                        Dim mRunNo As Integer = mySqldr.Item("Ardocrun")
                        mRunNo += 1
                        mySqldr.Close()
                        ' This Update has no Where clause, so it sets Ardocrun on every Docno row,
                        ' while the read above used only the first row. It runs inside the
                        ' transaction, so a later failure also undoes the increment.
                        mSql = "Update Docno Set Ardocrun=" & mRunNo & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    ' The reader is closed on this path as well, so the next command can run even
                    ' when Docno returned no rows.
                    mySqldr.Close()
                End If
            End If
            ' The column list and the marker list have to stay in the same order, because OleDb
            ' binds the "?" markers by position.
            mSql = "Insert Into Arcode(Arcode,Artitle,Arname,Arcallname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1,"
            mSql &= "Ardocaddr2,Aremail,Arwebsite,Arbirthday,Arsex,Arlevel,Arpricetype,Arcreditmoney,Arcreditday,"
            mSql &= "Arcomments,Latitude,Longitude,Artaxid,Arbranchcode)"
            mSql &= " Values (" & ParameterMarker("Arcode") & ","
            mSql &= ParameterMarker("Artitle") & ","
            mSql &= ParameterMarker("Arname") & ","
            mSql &= ParameterMarker("Arcallname") & ","
            mSql &= ParameterMarker("Artype") & ","
            mSql &= ParameterMarker("Argroupcode") & ","
            mSql &= ParameterMarker("Araddr1") & ","
            mSql &= ParameterMarker("Araddr2") & ","
            mSql &= ParameterMarker("Ardocaddr1") & ","
            mSql &= ParameterMarker("Ardocaddr2") & ","
            mSql &= ParameterMarker("Aremail") & ","
            mSql &= ParameterMarker("Arwebsite") & ","
            mSql &= ParameterMarker("Arbirthday") & ","
            mSql &= ParameterMarker("Arsex") & ","
            mSql &= ParameterMarker("Arlevel") & ","
            mSql &= ParameterMarker("Arpricetype") & ","
            mSql &= ParameterMarker("Arcreditmoney") & ","
            mSql &= ParameterMarker("Arcreditday") & ","
            mSql &= ParameterMarker("Arcomments") & ","
            mSql &= ParameterMarker("Latitude") & ","
            mSql &= ParameterMarker("Longitude") & ","
            mSql &= ParameterMarker("Artaxid") & ","
            mSql &= ParameterMarker("Arbranchcode") & ")"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddTextParameter("Arcode", TxtArcode.Text)
                AddTextParameter("Artitle", TxtArtitle.Text)
                AddTextParameter("Arname", TxtArname.Text)
                AddTextParameter("Arcallname", TxtArcallname.Text)
                ' Only the first character of each combo box text is stored, so text such as
                ' "Xabc" saves as "X". The same applies to Arsex, Arlevel and Arpricetype.
                AddTextParameter("Artype", Mid(ComboArtype.Text, 1, 1))
                AddTextParameter("Argroupcode", GetArgroupcode())
                AddTextParameter("Araddr1", TxtAraddr1.Text)
                AddTextParameter("Araddr2", TxtAraddr2.Text)
                AddTextParameter("Ardocaddr1", TxtArdocaddr1.Text)
                AddTextParameter("Ardocaddr2", TxtArdocaddr2.Text)
                AddTextParameter("Aremail", TxtAremail.Text)
                AddTextParameter("Arwebsite", TxtArwebsite.Text)
                AddTextParameter("Arbirthday", TxtArbirthday.Text)
                AddTextParameter("Arsex", Mid(ComboArsex.Text, 1, 1))
                AddTextParameter("Arlevel", Mid(ComboArlevel.Text, 1, 1))
                AddTextParameter("Arpricetype", Mid(ComboArpricetype.Text, 1, 1))
                ' The credit amount and credit days go through AddParameter, so they keep their
                ' numeric types instead of being turned into text.
                AddParameter("Arcreditmoney", TxtArcreditmoney.Value)
                AddParameter("Arcreditday", TxtArcreditday.Value)
                AddTextParameter("Arcomments", TxtArcomments.Text)
                AddTextParameter("Latitude", TxtLatitude.Text)
                AddTextParameter("Longitude", TxtLongitude.Text)
                AddTextParameter("Artaxid", TxtArtaxid.Text)
                AddTextParameter("Arbranchcode", TxtArbranchcode.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            ' The picture is written with a separate Update after the insert, using the column
            ' type each provider needs for binary data. The three branches differ only in
            ' parameter naming and that type.
            Select Case myDatabasetype
                Case 0
                    'ORACLE
                    mSql = "Update Arcode Set "
                    mSql &= "Arpicture=Arpictures "
                    mSql &= "Where Arcode=Arcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        ' The picture source is picked in this order: newly chosen file bytes,
                        ' then DBNull when the picture box is empty, then the bytes already held
                        ' in mBitConvert.
                        If mPathfile.Length > 0 Then
                            With .Parameters
                                .Add("Arpictures", myDbType.Binary, mBitFile.Length).Value = mBitFile
                            End With
                        ElseIf Arpicture.Image Is Nothing Then
                            With .Parameters
                                .Add("Arpictures", myDbType.Binary).Value = DBNull.Value
                            End With
                        Else
                            With .Parameters
                                .Add("Arpictures", myDbType.Binary, mBitConvert.Length).Value = mBitConvert
                            End With

                        End If
                        With .Parameters
                            ' Here the parameters are added directly, without the "@" prefix,
                            ' instead of through AddTextParameter. The code value is capped at 30
                            ' characters.
                            .Add("Arcodes", myDbType.VarChar, 30).Value = TxtArcode.Text
                        End With
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With


                Case 1
                    mSql = "Update Arcode Set "
                    mSql &= "Arpicture=@Arpictures "
                    mSql &= "Where Arcode=@Arcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        ' This uses the same three-way picture choice as the OleDb branch, with
                        ' SQL Server's Image type.
                        If mPathfile.Length > 0 Then


                            With .Parameters
                                .Add("@Arpictures", myDbType.Image, mBitFile.Length).Value = mBitFile
                            End With
                        ElseIf Arpicture.Image Is Nothing Then
                            With .Parameters
                                .Add("@Arpictures", myDbType.Image).Value = DBNull.Value
                            End With
                        Else
                            With .Parameters
                                .Add("@Arpictures", myDbType.Image, mBitConvert.Length).Value = mBitConvert
                            End With

                        End If
                        With .Parameters
                            .Add("@Arcodes", myDbType.VarChar, 30).Value = TxtArcode.Text
                        End With
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With



                Case 2
                    mSql = "Update Arcode Set "
                    mSql &= "Arpicture=@Arpictures "
                    mSql &= "Where Arcode=@Arcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        ' This uses the same three-way picture choice, with MySQL's LongBlob type.
                        If mPathfile.Length > 0 Then

                            With .Parameters
                                .Add("@Arpictures", myDbType.LongBlob, mBitFile.Length).Value = mBitFile
                            End With
                        ElseIf Arpicture.Image Is Nothing Then
                            With .Parameters
                                .Add("@Arpictures", myDbType.LongBlob).Value = DBNull.Value
                            End With
                        Else
                            With .Parameters
                                .Add("@Arpictures", myDbType.LongBlob, mBitConvert.Length).Value = mBitConvert
                            End With

                        End If
                        With .Parameters
                            .Add("@Arcodes", myDbType.VarChar, 30).Value = TxtArcode.Text
                        End With
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With


            End Select


            ' The grid is walked by moving the focused row from the first row, because values are
            ' read through GetFocusedRowCellValue. Rows with an empty phone number are skipped.
            With GridView
                .MoveFirst()
                For i = 0 To GridView.RowCount - 1
                    If .GetFocusedRowCellValue("Arphoneno").ToString.Length > 0 Then
                        mSql = "Insert Into Arphone(Arcode,Arphonetype,Arphoneno,Arphoneext)"
                        mSql &= " Values (" & ParameterMarker("Arcode") & ","
                        mSql &= ParameterMarker("Arphonetype") & ","
                        mSql &= ParameterMarker("Arphoneno") & ","
                        mSql &= ParameterMarker("Arphoneext") & ")"
                        myCmd.Parameters.Clear()
                        AddTextParameter("Arcode", TxtArcode.Text)
                        ' Only the first character of the phone type text is stored, matching the
                        ' combo handling for the main row.
                        AddTextParameter("Arphonetype", Mid(.GetFocusedRowCellValue("Arphonetype"), 1, 1))
                        AddTextParameter("Arphoneno", .GetFocusedRowCellValue("Arphoneno"))
                        AddTextParameter("Arphoneext", .GetFocusedRowCellValue("Arphoneext"))
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    End If
                    .MoveNext()
                Next
                ' The focus goes back to the first row after the loop.
                .MoveFirst()
            End With
            With GridViewContact
                .MoveFirst()
                ' This uses the same focused-row walk for contacts. A row is inserted only when
                ' its contact name is non-empty.
                For i = 0 To GridViewContact.RowCount - 1
                    If .GetFocusedRowCellValue("Arcontactname").ToString.Length > 0 Then
                        mSql = "Insert Into Arcontact(Arcode,Arcontacttitle,Arcontactname,Arcontactposition,Arcontactbirthday,"
                        mSql &= "Arcontacttel,Arcontactemail)"
                        mSql &= " Values (" & ParameterMarker("Arcode") & ","
                        mSql &= ParameterMarker("Arcontacttitle") & ","
                        mSql &= ParameterMarker("Arcontactname") & ","
                        mSql &= ParameterMarker("Arcontactposition") & ","
                        mSql &= ParameterMarker("Arcontactbirthday") & ","
                        mSql &= ParameterMarker("Arcontacttel") & ","
                        mSql &= ParameterMarker("Arcontactemail") & ")"
                        myCmd.Parameters.Clear()
                        AddTextParameter("Arcode", TxtArcode.Text)
                        AddTextParameter("Arcontacttitle", .GetFocusedRowCellValue("Arcontacttitle"))
                        AddTextParameter("Arcontactname", .GetFocusedRowCellValue("Arcontactname"))
                        AddTextParameter("Arcontactposition", .GetFocusedRowCellValue("Arcontactposition"))
                        AddTextParameter("Arcontactbirthday", .GetFocusedRowCellValue("Arcontactbirthday"))
                        AddTextParameter("Arcontacttel", .GetFocusedRowCellValue("Arcontacttel"))
                        AddTextParameter("Arcontactemail", .GetFocusedRowCellValue("Arcontactemail"))
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    End If
                    .MoveNext()
                Next
                .MoveFirst()
            End With
            ' The log entry uses action code "A" and the open connection, command and transaction,
            ' so it is committed or rolled back together with the data.
            Select Case myDatabasetype
                Case 0 ''ORACLE
                    SaveLogAccess(Me.Text, Me.Name, TxtArcode.Text, "A", "", myConn, myCmd, myTr)
                Case 1 ''SQL SERVER
                    SaveLogSQLServer(Me.Text, Me.Name, TxtArcode.Text, "A", "", myConn, myCmd, myTr)
                Case 2 ''MYSQL
                    SaveLogMySQL(Me.Text, Me.Name, TxtArcode.Text, "A", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            ' The form fields are cleared only after a successful commit, and only when
            ' myClearText is "Y".
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            ' Any failure in the steps above shows the provider's message appended to mErrorMsg,
            ' then undoes every write made so far, including the Docno counter.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' Errors from the rollback itself are swallowed, so the user sees only the
                ' original error.
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The connection is closed on every exit from the Try, including after a commit or a
            ' duplicate-code stop.
            myConn.Close()
        End Try
    End Sub

    Private Function ParameterMarker(ByVal mName As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & mName
    End Function

    ''' <summary>
    ''' Adds a parameter named "@" plus mName to the shared command. Concatenating with "" turns
    ''' Nothing into an empty string and any other value into its text form.
    ''' </summary>
    Private Sub AddTextParameter(ByVal mName As String, ByVal mValue As Object)
        myCmd.Parameters.AddWithValue("@" & mName, "" & mValue)
    End Sub

    ''' <summary>
    ''' Adds the value unchanged, so AddWithValue infers the column type from its .NET type. This
    ''' suits numbers that should not become text.
    ''' </summary>
    Private Sub AddParameter(ByVal mName As String, ByVal mValue As Object)
        myCmd.Parameters.AddWithValue("@" & mName, mValue)
    End Sub

End Class
