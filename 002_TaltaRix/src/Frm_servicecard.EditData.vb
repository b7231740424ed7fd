' Saves edits to an existing service card as one database transaction. The header row is updated
' in place. The detail and person rows for the card are deleted and then rebuilt from the
' on-screen grid and the person dataset. A log entry is written and the changes are committed. The
' connection and command are rebuilt for the configured database type on each save, and every
' statement shares the same connection and transaction, so a failure anywhere rolls the whole save
' back. The file also wires the delete toolbar button to DeleteData.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_servicecard
  ''' <summary>
  ''' Runs only when editing is allowed, a card number is entered and the user confirms. These three
  ''' checks come before the Try, so exiting at any of them leaves the connection and form title
  ''' untouched.
  ''' </summary>
  Private Sub EditData()

    If mCanedit = "N" Then
      Exit Sub
    End If
    If Trim(TxtCardno.Text).Length = 0 Then
      MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Exit Sub
    End If

      If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
        Exit Sub
      End If

    ' Picks the provider classes from myDatabasetype: 0 is OleDb, 1 is SqlClient and 2 is MySQL.
    ' The same value later selects the matching log routine, so both Select Case blocks must stay
    ' in step.
    Select Case myDatabasetype
      Case Is = 0
        myConn = New OleDb.OleDbConnection
        myCmd = New OleDb.OleDbCommand
      Case Is = 1
        myConn = New SqlClient.SqlConnection
        myCmd = New SqlClient.SqlCommand
      Case Is = 2
        myConn = New MySqlConnection
        myCmd = New MySqlCommand
    End Select

    Dim lsSqlmodule As String
    Dim i As Integer
    lsSqlmodule = ""
    Try
      Windows.Forms.Cursor.Current = Cursors.WaitCursor
      With myConn
        ' Closes any connection left open before reapplying the connection string, because the
        ' string can only be set on a closed connection.
        If .State = ConnectionState.Open Then .Close()
        .ConnectionString = myStrConn
        .Open()
      End With


      ' mChkLoop stays False unless the code reaches the point after the commit, so callers can
      ' tell whether the save went through.
      mChkLoop = False

      ' Every later statement, including the log write, is bound to this transaction, so a partial
      ' save cannot be committed.
      myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
      lsSqlmodule = "Select * From Servicecardhead " & _
      " Where Cardno=@Cardno "
      With myCmd
        .CommandType = CommandType.Text
        .CommandText = lsSqlmodule
        .Connection = myConn
        .Transaction = myTr
        .Parameters.Clear()
        .Parameters.AddWithValue("@Cardno", TxtCardno.Text)
        mySqldr = .ExecuteReader
      End With
      ' The card must already exist. If it does not, the reader is closed and the method exits.
      ' The Finally block still resets the title and closes the connection.
      mySqldr.Read()
      If mySqldr.HasRows = False Then
        mySqldr.Close()
        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Exit Sub
      Else
        ' The reader is closed before the next command runs, since an open reader blocks further
        ' commands on the same connection.
        mySqldr.Close()
      End If


      ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
      'Update Data
      ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
      lsSqlmodule = "Update Servicecardhead Set "
      lsSqlmodule = lsSqlmodule & "Refno=@Refno,"
      lsSqlmodule = lsSqlmodule & "Arcode=@Arcode,"
      lsSqlmodule = lsSqlmodule & "Artitle=@Artitle,"
      lsSqlmodule = lsSqlmodule & "Arname=@Arname,"
      lsSqlmodule = lsSqlmodule & "Araddr1=@Araddr1,"
      lsSqlmodule = lsSqlmodule & "Araddr2=@Araddr2,"
      lsSqlmodule = lsSqlmodule & "Artel=@Artel,"
      lsSqlmodule = lsSqlmodule & "Arfax=@Arfax,"
      lsSqlmodule = lsSqlmodule & "Armobile=@Armobile,"
      lsSqlmodule = lsSqlmodule & "Aremail=@Aremail,"
      lsSqlmodule = lsSqlmodule & "Arcontact=@Arcontact,"
      lsSqlmodule = lsSqlmodule & "Begincontract=@Begincontract,"
      lsSqlmodule = lsSqlmodule & "Endcontract=@Endcontract,"
      lsSqlmodule = lsSqlmodule & "Servicepaytype=@Servicepaytype,"
      lsSqlmodule = lsSqlmodule & "Taxtype=@Taxtype,"
      lsSqlmodule = lsSqlmodule & "Totalamount=@Totalamount,"
      lsSqlmodule = lsSqlmodule & "Part1=@Part1,"
      lsSqlmodule = lsSqlmodule & "Part2=@Part2,"
      lsSqlmodule = lsSqlmodule & "Part3=@Part3,"
      lsSqlmodule = lsSqlmodule & "Part4=@Part4,"
      lsSqlmodule = lsSqlmodule & "Part5=@Part5,"
      lsSqlmodule = lsSqlmodule & "Comments=@Comments "
      lsSqlmodule = lsSqlmodule & "Where Cardno=@Cardno"
      With myCmd
        .CommandType = CommandType.Text
        .CommandText = lsSqlmodule
        .Connection = myConn
        .Transaction = myTr
        .Parameters.Clear()
        .Parameters.AddWithValue("@Refno", TxtRefno.Text)
        .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
        .Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
        .Parameters.AddWithValue("@Arname", TxtArname.Text)
        .Parameters.AddWithValue("@Araddr1", TxtAraddr1.Text)
        .Parameters.AddWithValue("@Araddr2", TxtAraddr2.Text)
        .Parameters.AddWithValue("@Artel", TxtArtel.Text)
        .Parameters.AddWithValue("@Arfax", TxtArfax.Text)
        .Parameters.AddWithValue("@Armobile", TxtArmobile.Text)
        .Parameters.AddWithValue("@Aremail", TxtAremail.Text)
        .Parameters.AddWithValue("@Arcontact", TxtArcontact.Text)
        .Parameters.AddWithValue("@Begincontract", CheckDate(TxtBegincontract.DateTime))
        .Parameters.AddWithValue("@Endcontract", CheckDate(TxtEndcontract.DateTime))
        ' Only the first character of each combo's text is stored, as is also done for Moneytype
        ' and Status in the detail rows. A combo showing "Xyz" stores "X", and an empty combo
        ' stores an empty string.
        .Parameters.AddWithValue("@Servicepaytype", Mid(ComboServicepaytype.Text, 1, 1))
        .Parameters.AddWithValue("@Taxtype", Mid(ComboTaxtype.Text, 1, 1))
        .Parameters.AddWithValue("@Totalamount", TxtTotalamount.Value)
        .Parameters.AddWithValue("@Part1", TxtPart1.Text)
        .Parameters.AddWithValue("@Part2", TxtPart2.Text)
        .Parameters.AddWithValue("@Part3", TxtPart3.Text)
        .Parameters.AddWithValue("@Part4", TxtPart4.Text)
        .Parameters.AddWithValue("@Part5", TxtPart5.Text)
        .Parameters.AddWithValue("@Comments", TxtComments.Text)
        .Parameters.AddWithValue("@Cardno", TxtCardno.Text)
        .ExecuteNonQuery()
      End With
      ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
      'Update Service Card Detail
      ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
      lsSqlmodule = "Delete From Servicecarddetail "
      lsSqlmodule = lsSqlmodule & "Where Cardno=@Cardno "
      With myCmd
        .CommandType = CommandType.Text
        .CommandText = lsSqlmodule
        .Connection = myConn
        .Transaction = myTr
        .Parameters.Clear()
        .Parameters.AddWithValue("@Cardno", TxtCardno.Text)
        .ExecuteNonQuery()
      End With
      ' The grid is walked by moving its focus rather than by row index. MoveFirst focuses row 0
      ' and each pass reads the focused row and then calls MoveNext. With 3 rows, i runs 0 to 2
      ' and rows 0, 1 and 2 are inserted in order.
      GridView.MoveFirst()
      For i = 0 To GridView.RowCount - 1
        ' When the service date is empty, the insert leaves the Dayservice column out of the
        ' column list entirely. That column then gets whatever the table supplies instead of a
        ' converted null value.
        If IsDBNull(GridView.GetFocusedRowCellValue("Dayservice")) = True Then
          lsSqlmodule = "Insert Into Servicecarddetail(Cardno,Items,Dayappoint,Description,Moneytype, "
          lsSqlmodule = lsSqlmodule & " Refsaleno,Servicemoney,Status)"
          lsSqlmodule = lsSqlmodule & " Values (@Cardno,"
          lsSqlmodule = lsSqlmodule & "@Items,"
          lsSqlmodule = lsSqlmodule & "@Dayappoint,"
          lsSqlmodule = lsSqlmodule & "@Description,"
          lsSqlmodule = lsSqlmodule & "@Moneytype,"
          lsSqlmodule = lsSqlmodule & "@Refsaleno,"
          lsSqlmodule = lsSqlmodule & "@Servicemoney,"
          lsSqlmodule = lsSqlmodule & "@Status)"
          With myCmd
            .CommandType = CommandType.Text
            .CommandText = lsSqlmodule
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Cardno", TxtCardno.Text)
            .Parameters.AddWithValue("@Items", GridView.GetFocusedRowCellValue("Items"))
            .Parameters.AddWithValue("@Dayappoint", CheckDate(GridView.GetFocusedRowCellValue("Dayappoint")))
            ' Convert.ToString turns a DBNull cell into an empty string, so text columns never
            ' receive DBNull from these reads.
            .Parameters.AddWithValue("@Description", Convert.ToString(GridView.GetFocusedRowCellValue("Description")))
            .Parameters.AddWithValue("@Moneytype", Mid(Convert.ToString(GridView.GetFocusedRowCellValue("Moneytype")), 1, 1))
            .Parameters.AddWithValue("@Refsaleno", Convert.ToString(GridView.GetFocusedRowCellValue("Refsaleno")))
            .Parameters.AddWithValue("@Servicemoney", GridView.GetFocusedRowCellValue("Servicemoney"))
            .Parameters.AddWithValue("@Status", Mid(Convert.ToString(GridView.GetFocusedRowCellValue("Status")), 1, 1))
            .ExecuteNonQuery()
          End With
        Else
          ' This branch is identical to the one above except that it adds Dayservice, converted
          ' through CheckDate like Dayappoint.
          lsSqlmodule = "Insert Into Servicecarddetail(Cardno,Items,Dayappoint,Dayservice,Description,Moneytype, "
          lsSqlmodule = lsSqlmodule & " Refsaleno,Servicemoney,Status)"
          lsSqlmodule = lsSqlmodule & " Values (@Cardno,"
          lsSqlmodule = lsSqlmodule & "@Items,"
          lsSqlmodule = lsSqlmodule & "@Dayappoint,"
          lsSqlmodule = lsSqlmodule & "@Dayservice,"
          lsSqlmodule = lsSqlmodule & "@Description,"
          lsSqlmodule = lsSqlmodule & "@Moneytype,"
          lsSqlmodule = lsSqlmodule & "@Refsaleno,"
          lsSqlmodule = lsSqlmodule & "@Servicemoney,"
          lsSqlmodule = lsSqlmodule & "@Status)"
          With myCmd
            .CommandType = CommandType.Text
            .CommandText = lsSqlmodule
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Cardno", TxtCardno.Text)
            .Parameters.AddWithValue("@Items", GridView.GetFocusedRowCellValue("Items"))
            .Parameters.AddWithValue("@Dayappoint", CheckDate(GridView.GetFocusedRowCellValue("Dayappoint")))
            .Parameters.AddWithValue("@Dayservice", CheckDate(GridView.GetFocusedRowCellValue("Dayservice")))
            .Parameters.AddWithValue("@Description", Convert.ToString(GridView.GetFocusedRowCellValue("Description")))
            .Parameters.AddWithValue("@Moneytype", Mid(GridView.GetFocusedRowCellValue("Moneytype"), 1, 1))
            .Parameters.AddWithValue("@Refsaleno", Convert.ToString(GridView.GetFocusedRowCellValue("Refsaleno")))
            .Parameters.AddWithValue("@Servicemoney", GridView.GetFocusedRowCellValue("Servicemoney"))
            .Parameters.AddWithValue("@Status", Mid(GridView.GetFocusedRowCellValue("Status"), 1, 1))
            .ExecuteNonQuery()
          End With
        End If
        GridView.MoveNext()
      Next

      ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
      'Update Service Card person
      ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
      lsSqlmodule = "Delete From Servicecardperson "
      lsSqlmodule = lsSqlmodule & "Where Cardno=@Cardno "
      With myCmd
        .CommandType = CommandType.Text
        .CommandText = lsSqlmodule
        .Connection = myConn
        .Transaction = myTr
        .Parameters.Clear()
        .Parameters.AddWithValue("@Cardno", TxtCardno.Text)
        .ExecuteNonQuery()
      End With
      For i = 0 To myDsPerson.Tables("Servicecardperson").Rows.Count - 1
        ' Rows with no Personcode are skipped, so blank lines in the person table are not saved.
        If Not IsDBNull(myDsPerson.Tables("Servicecardperson").Rows(i).Item("Personcode")) Then
          lsSqlmodule = "Insert Into Servicecardperson(Cardno,Items,Personcode,Personname,Labor,Commition) "
          lsSqlmodule = lsSqlmodule & " Values (@Cardno,"
          lsSqlmodule = lsSqlmodule & "@Items,"
          lsSqlmodule = lsSqlmodule & "@Personcode,"
          lsSqlmodule = lsSqlmodule & "@Personname,"
          lsSqlmodule = lsSqlmodule & "@Labor,"
          lsSqlmodule = lsSqlmodule & "@Commition)"
          With myCmd
            .CommandType = CommandType.Text
            .CommandText = lsSqlmodule
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Cardno", TxtCardno.Text)
            .Parameters.AddWithValue("@Items", myDsPerson.Tables("Servicecardperson").Rows(i).Item("Items"))
            .Parameters.AddWithValue("@Personcode", Convert.ToString(myDsPerson.Tables("Servicecardperson").Rows(i).Item("Personcode")))
            .Parameters.AddWithValue("@Personname", Convert.ToString(myDsPerson.Tables("Servicecardperson").Rows(i).Item("Personname")))
            .Parameters.AddWithValue("@Labor", myDsPerson.Tables("Servicecardperson").Rows(i).Item("Labor"))
            .Parameters.AddWithValue("@Commition", myDsPerson.Tables("Servicecardperson").Rows(i).Item("Commition"))
            .ExecuteNonQuery()
          End With
        End If
      Next
      ' Parameters are cleared so the log routine starts with an empty parameter list on the
      ' shared command.
      myCmd.Parameters.Clear()
      Select Case myDatabasetype
        Case Is = 0
          ' The log call receives the open connection, command and transaction, so the log entry
          ' commits or rolls back together with the card data. "E" marks the entry as an edit of
          ' this card number.
          SaveLogAccess(Me.Text, Me.Name, TxtCardno.Text, "E", "", myConn, myCmd, myTr)
        Case Is = 1
          SaveLogSQLServer(Me.Text, Me.Name, TxtCardno.Text, "E", "", myConn, myCmd, myTr)
        Case Is = 2
          SaveLogMySQL(Me.Text, Me.Name, TxtCardno.Text, "E", "", myConn, myCmd, myTr)
      End Select
      myTr.Commit()
      
      ' The grid is refocused on its first row after the focus-driven loop above, then the form is
      ' cleared only when myClearText is "Y".
      GridView.MoveFirst()
      If myClearText = "Y" Then
        ClearText()
      End If
      mChkLoop = True
    Catch ex As Exception
      ' The error text is appended to mErrorMsg and shown before rollback is attempted.
      MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      ' Rollback failures are swallowed, so the user sees only the original error rather than a
      ' second one from the rollback.
      Try
        myTr.Rollback()
      Catch

      End Try
    Finally
      ' Runs on every exit once the Try has begun, including the not-found exit and the error
      ' path. It switches the form title to Add mode, restores the cursor and closes the
      ' connection.
      Me.Text = SetMode(mFormtext, "Add")
      Windows.Forms.Cursor.Current = Cursors.Default
      myConn.Close()
    End Try
  End Sub

  ''' <summary>
  ''' The delete toolbar button only forwards to DeleteData, which holds its own checks and
  ''' transaction.
  ''' </summary>
  Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
    DeleteData()
  End Sub

End Class
