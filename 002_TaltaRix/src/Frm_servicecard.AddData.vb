' Saves a new service card in one database transaction. After the permission, blank-number and
' confirmation checks, it can take the next card number from the Docno counter and rejects a
' number that already exists in Servicecardhead. It then inserts the header row, one detail row
' per grid row and one person row per Servicecardperson row that has a Personcode, writes an audit
' log entry and commits. The provider objects are chosen by myModule.myDatabasetype and shared
' through form-level fields. Field values become command parameters through AddCardParam, so
' ResetCardParams must run before each statement so that numbering restarts at @p0.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_servicecard

    Private Sub AddData()

        Dim I As Integer
        Dim MyCount As Integer
        'ตรวจสอบว่าให้สามารถเขียนข้อมูลให้ 
        If mCanadd = "N" Then Exit Sub


        ' This check runs before automatic numbering, so the box must hold some text even when a
        ' generated number will replace it.
        If Trim(TxtCardno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        If MessageBox.Show(mAddMsg, "Message", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        'ประกาศ ค่าของ Command object
        Select Case myModule.myDatabasetype
            ' Each case pairs a connection with a command of the same provider, which the SaveLog
            ' casts near the end depend on.
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mySQL As String = ""

        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            'ประกาศ Connection 
            With myConn
                ' A leftover open connection is closed first, because the connection string is
                ' assigned again just below.
                If .State = ConnectionState.Open Then .Close()

                .ConnectionString = myStrConn
                .Open()
            End With

            'ประกาศใช้ Transaction
            mChkLoop = False
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' A number is generated only when both flags are "Y"; otherwise the typed card number
            ' is used as it is.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mySQL = "Select * From Docno "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr

                        mySqldr = .ExecuteReader
                    End With

                    ' Only the first Docno row is read. With Cardnorun 41, the card number becomes
                    ' Cardnoref followed by RunDigit(42), and the counter is written back as 42.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCardno.Text = mySqldr.Item("Cardnoref") & RunDigit(mySqldr.Item("Cardnorun") + 1)
                        MyCount = CInt(mySqldr.Item("Cardnorun"))
                        MyCount = MyCount + 1

                        mySqldr.Close()

                        ' The counter update is part of the transaction, so a failure later in
                        ' this method rolls it back together with the card rows.
                        mySQL = "Update Docno Set Cardnorun=" & MyCount & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Transaction = myTr

                            .ExecuteNonQuery()
                        End With

                    End If
                    ' Closing the reader again is harmless; it covers the case where Docno
                    ' returned no rows.
                    mySqldr.Close()
                End If
            End If

            'ตรวจสอบว่ามีข้อมูลแล้วหรือยัง
            ResetCardParams()
            mySQL = "Select * From Servicecardhead " _
               & " Where Cardno=" & AddCardParam(TxtCardno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr

                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()

            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                Exit Sub

            End If
            mySqldr.Close()

            ' Clearing drops the @p0 parameter left over from the duplicate check, so the insert's
            ' placeholders start again at @p0.
            ResetCardParams()
            ' The header insert adds 23 parameters, @p0 to @p22, in the same order as the column
            ' list.
            mySQL = "Insert Into Servicecardhead(Cardno,Refno,Arcode,Artitle,Arname,Araddr1,Araddr2,Artel,Arfax," _
                    & "Armobile,Aremail,Arcontact,Begincontract,Endcontract,Servicepaytype,Taxtype,Totalamount," _
                    & "Part1,Part2,Part3,Part4,Part5,Comments,Cardstatus)"
            mySQL = mySQL _
             & " Values (" & AddCardParam(TxtCardno.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtRefno.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtArcode.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtArtitle.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtArname.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtAraddr1.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtAraddr2.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtArtel.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtArfax.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtArmobile.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtAremail.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtArcontact.Text) & ","
            mySQL = mySQL _
             & AddCardParam(CheckDate(TxtBegincontract.DateTime)) & ","
            mySQL = mySQL _
             & AddCardParam(CheckDate(TxtEndcontract.DateTime)) & ","
            ' Only the first character of the combo text is stored as the code, so a choice
            ' reading "1 ..." is saved as "1".
            mySQL = mySQL _
             & AddCardParam(Mid(ComboServicepaytype.Text, 1, 1)) & ","
            mySQL = mySQL _
             & AddCardParam(Mid(ComboTaxtype.Text, 1, 1)) & ","
            mySQL = mySQL _
             & AddCardParam(TxtTotalamount.Value) & ","
            mySQL = mySQL _
             & AddCardParam(TxtPart1.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtPart2.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtPart3.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtPart4.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtPart5.Text) & ","
            mySQL = mySQL _
             & AddCardParam(TxtComments.Text) & ","
            ' Cardstatus is written as the literal 'N' and takes no parameter.
            mySQL = mySQL _
             & "'N')"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr

                .ExecuteNonQuery()
            End With

            'เพิ่มรายการ 
            GridView.MoveFirst()

            For I = 0 To GridView.RowCount - 1
                ' When Dayservice is null, that column is left out of the insert entirely;
                ' otherwise it is converted with CDate before CheckDate.
                If IsDBNull(GridView.GetFocusedRowCellValue("Dayservice")) = True Then
                    ResetCardParams()
                    mySQL = "Insert Into Servicecarddetail(Cardno,Items,Dayappoint,Description,Moneytype, "
                    mySQL = mySQL & " Refsaleno,Servicemoney,Status)"
                    mySQL = mySQL _
                     & " Values (" & AddCardParam(TxtCardno.Text) & ","
                    ' The parameter order must match the column order, because OleDb binds "?"
                    ' placeholders by position.
                    mySQL = mySQL & AddCardParam(GridView.GetFocusedRowCellValue("Items")) & ","
                    mySQL = mySQL _
                         & AddCardParam(CheckDate(GridView.GetFocusedRowCellValue("Dayappoint"))) & ","


                    mySQL = mySQL _
                       & AddCardParam(GridView.GetFocusedRowCellValue("Description")) & ","

                    mySQL = mySQL _
                           & AddCardParam(Mid(GridView.GetFocusedRowCellValue("Moneytype"), 1, 1)) & ","
                    mySQL = mySQL _
                           & AddCardParam(GridView.GetFocusedRowCellValue("Refsaleno")) & ","

                    mySQL = mySQL _
                            & AddCardParam(GridView.GetFocusedRowCellValue("Servicemoney")) & ","


                    mySQL = mySQL _
                     & AddCardParam(Mid(GridView.GetFocusedRowCellValue("Status"), 1, 1)) & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr

                        .ExecuteNonQuery()
                    End With

                  
                Else
                    ' This branch is the same as the one above, with one extra Dayservice
                    ' parameter between Dayappoint and Description.
                    ResetCardParams()
                    mySQL = "Insert Into Servicecarddetail(Cardno,Items,Dayappoint,Dayservice,Description,Moneytype, "
                    mySQL = mySQL & " Refsaleno,Servicemoney,Status)"
                    mySQL = mySQL _
                     & " Values (" & AddCardParam(TxtCardno.Text) & ","
                    mySQL = mySQL & AddCardParam(GridView.GetFocusedRowCellValue("Items")) & ","
                    mySQL = mySQL _
                         & AddCardParam(CheckDate(GridView.GetFocusedRowCellValue("Dayappoint"))) & ","

                    mySQL = mySQL _
                       & AddCardParam(CheckDate(CDate(GridView.GetFocusedRowCellValue("Dayservice")))) & ","

                    mySQL = mySQL _
                       & AddCardParam(GridView.GetFocusedRowCellValue("Description")) & ","

                    mySQL = mySQL _
                           & AddCardParam(Mid(GridView.GetFocusedRowCellValue("Moneytype"), 1, 1)) & ","
                    mySQL = mySQL _
                           & AddCardParam(GridView.GetFocusedRowCellValue("Refsaleno")) & ","

                    mySQL = mySQL _
                            & AddCardParam(GridView.GetFocusedRowCellValue("Servicemoney")) & ","


                    mySQL = mySQL _
                     & AddCardParam(Mid(GridView.GetFocusedRowCellValue("Status"), 1, 1)) & ")"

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
          
            ' Person rows come from the myDsPerson dataset rather than the grid. Rows without a
            ' Personcode are skipped, so an empty trailing row adds nothing.
            For I = 0 To myDsPerson.Tables("Servicecardperson").Rows.Count - 1

                If IsDBNull(myDsPerson.Tables("Servicecardperson").Rows(I).Item("Personcode")) = False Then

                    ' Each person row starts with a cleared parameter list, so it uses @p0 to @p5.
                    ResetCardParams()
                    mySQL = "Insert Into Servicecardperson(Cardno,Items,Personcode,Personname,Labor,Commition)"
                    mySQL = mySQL _
                     & " Values (" & AddCardParam(TxtCardno.Text) & ","
                    mySQL = mySQL & AddCardParam(myDsPerson.Tables("Servicecardperson").Rows(I).Item("Items")) & ","
                    mySQL = mySQL _
                         & AddCardParam(myDsPerson.Tables("Servicecardperson").Rows(I).Item("Personcode")) & ","
                    mySQL = mySQL _
                         & AddCardParam(myDsPerson.Tables("Servicecardperson").Rows(I).Item("Personname")) & ","
                    mySQL = mySQL _
                            & AddCardParam(myDsPerson.Tables("Servicecardperson").Rows(I).Item("Labor")) & ","
                    mySQL = mySQL _
                            & AddCardParam(myDsPerson.Tables("Servicecardperson").Rows(I).Item("Commition")) & ")"
                  
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr

                        .ExecuteNonQuery()
                    End With

                End If
            Next

            ' The log entry is written through the same connection, command and transaction, so it
            ' is committed or rolled back together with the card rows.
            mChkLoop = True
            ResetCardParams()
            ' The shared objects are cast back to the concrete provider types that each SaveLog
            ' routine takes; "A" is the action code passed for an add.
            Select Case myModule.myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtCardno.Text, "A", "", CType(myConn, OleDb.OleDbConnection), CType(myCmd, OleDb.OleDbCommand), CType(myTr, OleDb.OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtCardno.Text, "A", "", CType(myConn, SqlClient.SqlConnection), CType(myCmd, SqlClient.SqlCommand), CType(myTr, SqlClient.SqlTransaction))
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtCardno.Text, "A", "", CType(myConn, MySqlConnection), CType(myCmd, MySqlCommand), CType(myTr, MySqlTransaction))
            End Select
            ' Commit happens only after the header, detail, person and log writes have all
            ' succeeded.
            myTr.Commit()

            ' The grid focus is returned to the first row after the loop left it on the last one.
            GridView.MoveFirst()

            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            ' The rollback sits in its own Try and swallows errors, because the transaction may
            ' never have started or may already be unusable.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
            ' The connection is closed on every path: success, duplicate exit and exception.
            myConn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' This must run before building each new statement. Otherwise stale parameters stay attached
    ''' and new names continue counting from the old total.
    ''' </summary>
    Private Sub ResetCardParams()
        CType(myCmd, IDbCommand).Parameters.Clear()
    End Sub

    Private Function AddCardParam(ByVal value As Object) As String
        Dim cmd As IDbCommand = CType(myCmd, IDbCommand)
        Dim prm As IDbDataParameter = cmd.CreateParameter()
        Dim name As String = "@p" & cmd.Parameters.Count.ToString()
        prm.ParameterName = name
        ' Only Nothing is turned into DBNull.Value; a DBNull or any other value is passed through
        ' unchanged.
        prm.Value = If(value Is Nothing, CObj(DBNull.Value), value)
        cmd.Parameters.Add(prm)
        If myModule.myDatabasetype = 0 Then Return "?"
        Return name
    End Function

End Class
