' Saves a new "came" document from the form into the database inside one transaction. AddData
' checks the form and the grid, can assign the next running document number, and refuses a number
' already in Camehead. It then writes one Camehead row and one Camedetail row per grid row that
' has a Stcode. Stock rows also get a Cutstock call, and a log entry is written through the helper
' that matches the provider. The two parameter helpers fill the shared myCmd, so its Parameters
' list is cleared before and after each statement to keep values from reaching the next one.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Concatenating with an empty string turns every value into text, and a Nothing value becomes
    ''' an empty string rather than NULL. Use it for columns that are stored as text.
    ''' </summary>
    Private Sub AddCameParameter(ByVal paramName As String, ByVal paramValue As Object)
        Dim prm As Object = myCmd.CreateParameter()
        prm.ParameterName = paramName
        prm.Value = "" & paramValue
        myCmd.Parameters.Add(prm)
    End Sub

    ''' <summary>
    ''' Passes the value through with its own type, so numeric and date cells reach the provider
    ''' unchanged. Nothing is sent as DBNull.Value, which stores NULL.
    ''' </summary>
    Private Sub AddCameValueParameter(ByVal paramName As String, ByVal paramValue As Object)
        Dim prm As Object = myCmd.CreateParameter()
        prm.ParameterName = paramName
        prm.Value = If(paramValue Is Nothing, DBNull.Value, paramValue)
        myCmd.Parameters.Add(prm)
    End Sub

    ''' <summary>
    ''' Every early exit below the Try still passes through Finally, which restores the cursor and
    ''' closes the connection.
    ''' </summary>
    Private Sub AddData()
        ' The guards run from cheapest to most costly. Permission comes first, then an empty grid,
        ' then the duplicate serial check, then a blank document number, then user confirmation.
        ' No connection is opened until all of them pass.
        If mCanadd = "N" Then Exit Sub
        If GridView.RowCount = 0 Then
            Exit Sub
        Else
            If CheckDupSN() = True Then Exit Sub
        End If
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' myDatabasetype picks the provider: 0 is OleDb, 1 is SQL Server and 2 is MySQL. Later
        ' code casts myConn, myCmd and myTr back to the matching concrete types, so these choices
        ' must stay in step with the Select at the end.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

                myDbType = New OleDb.OleDbType
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

                myDbType = New SqlDbType
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

                myDbType = New MySql.Data.MySqlClient.MySqlDbType
        End Select

        Dim ReturnCode As Boolean
        Dim mysql As String = ""
        Dim intpos As Integer
        Dim mysaletot As Decimal

        Try
            With myConn
                ' Closes a connection left open by earlier work before the connection string is
                ' assigned, because the string can only be set on a closed connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every statement below is attached to myTr. The counter update, both inserts, the
            ' stock cuts and the log therefore commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ReturnCode = False
            ReturnCode = GridView.LocateByDisplayText(0, Stcode, "")

            GridView.MoveFirst()

            If ReturnCode = False Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            GridView.MoveFirst()
            ' Walks the grid by moving the focused row, because the checks read through
            ' GetFocusedRowCellValue. A row with an empty Stcode or a Stcode of "-" skips the
            ' stock checks. Any other row needs a Locationmain, and also an SN when its SNtype is
            ' "Y".
            For mline As Integer = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                        If GridView.GetFocusedRowCellValue("Locationmain").Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").Length = 0 Then
                                MessageBox.Show(mChkSNnumber, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                GridView.MoveNext()
            Next
            ' Both flags must be "Y" for the number to be generated. Otherwise the number typed in
            ' TxtDocno is used as it stands.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mysql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        .Transaction = myTr

                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Builds the number from the Camedocref prefix and the next counter value.
                        ' For example, if Camedocrun is 41, the text becomes the prefix followed
                        ' by RunDigit(42), and 42 is written back to the counter below.
                        TxtDocno.Text = mySqldr.Item("Camedocref") & RunDigit(mySqldr.Item("Camedocrun") + 1)
                        intpos = mySqldr.Item("Camedocrun")

                        intpos += 1
                        mySqldr.Close()

                        ' The update has no Where clause, so it sets Camedocrun on every row of
                        ' Docno. Because it runs inside the transaction, a failed save also undoes
                        ' the counter step.
                        mysql = "Update Docno Set Camedocrun=" & intpos & ""

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mysql
                            .Connection = myConn
                            .Transaction = myTr

                            .ExecuteNonQuery()
                        End With

                    End If
                    mySqldr.Close()
                End If
            End If

            ' Checks the final document number, whether it was typed or generated, against
            ' existing headers. The reader must be closed before the next command can run on this
            ' connection.
            mysql = "Select * From Camehead  Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddCameParameter("@Docno", TxtDocno.Text)

                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' Recalculates the grid footer so the Sumcost summary reflects the current rows. That
            ' summary becomes the header's Totalcost.
            GridView.UpdateTotalSummary()
            mysaletot = Sumcost.SummaryItem.SummaryValue
            mysql = "Insert Into Camehead(Docno,Days,Times,Apcode,Aptitle,Apname,Apaddr1,Apaddr2,Aptel,Apfax," &
                        "Dateline,Personcode,Persontitle,Personname,Totalcost,Comments,Usercode)"
            mysql = mysql & " Values (@Docno,"
            ' The two dates come from CheckDate and are placed inside quotes as literals rather
            ' than passed as parameters. The total is likewise concatenated as a number.
            mysql = mysql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mysql = mysql & "@Times,"
            mysql = mysql & "@Apcode,"
            mysql = mysql & "@Aptitle,"
            mysql = mysql & "@Apname,"
            mysql = mysql & "@Apaddr1,"
            mysql = mysql & "@Apaddr2,"
            mysql = mysql & "@Aptel,"
            mysql = mysql & "@Apfax,"
            mysql = mysql & "'" & CheckDate(TxtDateline.DateTime) & "',"
            mysql = mysql & "@Personcode,"
            mysql = mysql & "@Persontitle,"
            mysql = mysql & "@Personname,"
            mysql = mysql & "" & mysaletot & ","
            mysql = mysql & "@Comments,"
            mysql = mysql & "@Usercode)"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddCameParameter("@Docno", TxtDocno.Text)
                AddCameParameter("@Times", TxtTimes.Text)
                AddCameParameter("@Apcode", TxtApcode.Text)
                AddCameParameter("@Aptitle", TxtAptitle.Text)
                AddCameParameter("@Apname", TxtApname.Text)
                AddCameParameter("@Apaddr1", TxtApaddr1.Text)
                AddCameParameter("@Apaddr2", TxtApaddr2.Text)
                AddCameParameter("@Aptel", TxtAptel.Text)
                AddCameParameter("@Apfax", TxtApfax.Text)
                AddCameParameter("@Personcode", TxtPersoncode.Text)
                AddCameParameter("@Persontitle", TxtPersontitle.Text)
                AddCameParameter("@Personname", TxtPersonname.Text)
                AddCameParameter("@Comments", TxtComments.Text)
                AddCameParameter("@Usercode", myUserCode)

                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            GridView.MoveFirst()

            ' The second walk inserts detail rows. Rows whose Stcode is empty are skipped
            ' entirely. Rows with "-" are still inserted but get no Cutstock call.
            For i As Integer = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                        ' Cutstock is called while this row is still focused and before its detail
                        ' row is inserted.
                        Cutstock()
                    End If
                    mysql = "Insert Into Camedetail(Docno,Item,JobNo,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box," &
                        "Channel,Cuttype,Costtype,SNtype,SN,Quan,Cutquan,Cost,Sumcost,Camestatus)"
                    mysql = mysql & " Values (@Docno,"
                    ' The Item number comes from the grid position rather than a running count of
                    ' inserted rows. For example, if the second row is skipped, the saved items
                    ' are numbered 1 and 3.
                    mysql = mysql & "" & i + 1 & ","
                    mysql = mysql & "@JobNo,"
                    mysql = mysql & "@Stcode,"
                    mysql = mysql & "@Stdes,"
                    mysql = mysql & "@Stitem,"
                    mysql = mysql & "@Stcount,"
                    mysql = mysql & "@Locationmain,"
                    mysql = mysql & "@Stcut,"
                    mysql = mysql & "@Layer,"
                    mysql = mysql & "@Box,"
                    mysql = mysql & "@Channel,"
                    mysql = mysql & "@Cuttype,"
                    mysql = mysql & "@Costtype,"
                    mysql = mysql & "@SNtype,"
                    mysql = mysql & "@SN,"
                    mysql = mysql & "@Quan,"
                    mysql = mysql & "@Cutquan,"
                    mysql = mysql & "@Cost,"
                    mysql = mysql & "@Sumcost,"
                    mysql = mysql & "@Camestatus)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        AddCameParameter("@Docno", TxtDocno.Text)
                        AddCameParameter("@JobNo", GridView.GetFocusedRowCellValue("JobNo"))
                        AddCameParameter("@Stcode", GridView.GetFocusedRowCellValue("Stcode"))
                        AddCameParameter("@Stdes", GridView.GetFocusedRowCellValue("Stdes"))
                        ' Stitem, Stcut, Quan, Cutquan, Cost and Sumcost go through the typed
                        ' helper, so empty cells become NULL. The other cells are sent as text.
                        AddCameValueParameter("@Stitem", GridView.GetFocusedRowCellValue("Stitem"))
                        AddCameParameter("@Stcount", GridView.GetFocusedRowCellValue("Stcount"))
                        AddCameParameter("@Locationmain", GridView.GetFocusedRowCellValue("Locationmain"))
                        AddCameValueParameter("@Stcut", GridView.GetFocusedRowCellValue("Stcut"))
                        AddCameParameter("@Layer", GridView.GetFocusedRowCellValue("Layer"))
                        AddCameParameter("@Box", GridView.GetFocusedRowCellValue("Box"))
                        AddCameParameter("@Channel", GridView.GetFocusedRowCellValue("Channel"))
                        ' Mid keeps only the first character of the displayed Cuttype, Costtype
                        ' and SNtype values. A value such as "Y..." is therefore stored as "Y".
                        AddCameParameter("@Cuttype", Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1))
                        AddCameParameter("@Costtype", Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1))
                        AddCameParameter("@SNtype", Mid(GridView.GetFocusedRowCellValue("SNtype"), 1, 1))
                        AddCameParameter("@SN", GridView.GetFocusedRowCellValue("SN"))
                        AddCameValueParameter("@Quan", GridView.GetFocusedRowCellValue("Quan"))
                        AddCameValueParameter("@Cutquan", GridView.GetFocusedRowCellValue("Cutquan"))
                        AddCameValueParameter("@Cost", GridView.GetFocusedRowCellValue("Cost"))
                        AddCameValueParameter("@Sumcost", GridView.GetFocusedRowCellValue("Sumcost"))
                        AddCameParameter("@Camestatus", GridView.GetFocusedRowCellValue("Camestatus"))

                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With

                End If

                GridView.MoveNext()
            Next

            ' Writes an audit entry with action code "A" using the form caption, the form name and
            ' the document number. It shares the same connection, command and transaction, so the
            ' log entry commits together with the document.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Text, Name, TxtDocno.Text, "A", "",
                                  CType(myConn, OleDb.OleDbConnection),
                                  CType(myCmd, OleDb.OleDbCommand),
                                  CType(myTr, OleDb.OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Text, Name, TxtDocno.Text, "A", "",
                                     CType(myConn, SqlClient.SqlConnection),
                                     CType(myCmd, SqlClient.SqlCommand),
                                     CType(myTr, SqlClient.SqlTransaction))
                Case 2
                    SaveLogMySQL(Text, Name, TxtDocno.Text, "A", "",
                                 CType(myConn, MySql.Data.MySqlClient.MySqlConnection),
                                 CType(myCmd, MySql.Data.MySqlClient.MySqlCommand),
                                 CType(myTr, MySql.Data.MySqlClient.MySqlTransaction))
            End Select
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            ' Clears the form only after a successful commit, and only when myClearText is "Y".
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            ' The error message combines mErrorMsg with the exception text. Any error raised by
            ' Rollback itself is swallowed so the method can still exit.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch : End Try
            Exit Sub
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()

        End Try
    End Sub
End Class
