' Loads one service card by its card number into the form, and sends the Save button to an add or
' an edit path. ShowServicecardhead builds a command for the provider chosen by myDatabasetype: 0
' is OleDb, 1 is SqlClient and 2 is MySQL. It reads the header row into the text, date, combo and
' amount controls. It then fills the detail grid and the person grid from two more queries on the
' same open connection. Whether a row was found sets the caption to edit or add mode through
' SetMode. SaveData later reads that caption back through ChkMode to choose AddData or EditData.
' mChkLoop is False while loading and becomes True only when a load finishes without error.
Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    Private Sub ShowServicecardhead(ByVal SeekCode As String)

        Dim myDs As DataSet
        Dim mySql As String
        ' OleDb binds parameters by position and needs "?", so the name "@Cardno" added later
        ' still binds there by order.
        Dim myParam As String = If(myDatabasetype = 0, "?", "@Cardno")

        ' This runs before the empty-code check, so the detail setup happens even when nothing is
        ' looked up.
        SetServicecarddetail()

        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Try
            mChkLoop = False

            ' An empty code leaves the connection unopened, mChkLoop False and the caption
            ' unchanged.
            If SeekCode.Length = 0 Then Exit Sub

            'Show Servicecardhead 
            With myConn
                ' A connection left open by an earlier call is closed first, because
                ' ConnectionString cannot be changed while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Servicecardhead Where Cardno=" & myParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Cardno", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first matching row, and HasRows then decides between edit and add
            ' mode; any further rows are ignored.
            mySqldr.Read()

            If mySqldr.HasRows = True Then

                Text = SetMode(mFormtext, "Edit")
                TxtCardno.Text = mySqldr.Item("Cardno")
                TxtRefno.Text = mySqldr.Item("Refno")
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                TxtArtel.Text = mySqldr.Item("Artel")
                TxtArfax.Text = mySqldr.Item("Arfax")
                TxtArmobile.Text = mySqldr.Item("Armobile")
                TxtAremail.Text = mySqldr.Item("Aremail")
                TxtArcontact.Text = mySqldr.Item("Arcontact")
                TxtBegincontract.DateTime = mySqldr.Item("Begincontract")
                TxtEndcontract.DateTime = mySqldr.Item("Endcontract")
                ' The stored codes start at 1 and combo indexes start at 0, so a stored Taxtype of
                ' 2 selects the second item.
                ComboServicepaytype.SelectedIndex = CInt(mySqldr.Item("Servicepaytype")) - 1
                ComboTaxtype.SelectedIndex = CInt(mySqldr.Item("Taxtype")) - 1
                TxtTotalamount.Value = mySqldr.Item("Totalamount")
                TxtPart1.Text = mySqldr.Item("Part1")
                TxtPart2.Text = mySqldr.Item("Part2")
                TxtPart3.Text = mySqldr.Item("Part3")
                TxtPart4.Text = mySqldr.Item("Part4")
                TxtPart5.Text = mySqldr.Item("Part5")
                TxtComments.Text = mySqldr.Item("Comments")

                ' The reader is closed before the adapters reuse myConn, because an open reader
                ' can block other commands on the same connection.
                mySqldr.Close()

                'select servicecard detail
                mySql = "Select * From Servicecarddetail Where Cardno=" & myParam
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, CType(myConn, OleDb.OleDbConnection))
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, CType(myConn, SqlClient.SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Cardno", SeekCode)

                'display servicecard detail to grid control
                myDs = New DataSet
                myAdapter.Fill(myDs, "Servicecarddetail")
                GridControl.DataSource = myDs.Tables("Servicecarddetail")
                GridView.MoveFirst()
                GridView.MoveNext()
                GridView.MoveFirst()

                'show person data
                mySql = "Select * From Servicecardperson Where Cardno=" & myParam
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, CType(myConn, OleDb.OleDbConnection))

                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, CType(myConn, SqlClient.SqlConnection))

                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Cardno", SeekCode)

                myDs = New DataSet
                ' myDsPerson gets its own second copy of the person rows from the same adapter,
                ' while the grid binds to the separate myDs table.
                myDsPerson = New DataSet
                myAdapter.Fill(myDs, "Servicecardperson")
                myAdapter.Fill(myDsPerson, "Servicecardperson")
                GridControlPerson.DataSource = myDs.Tables("Servicecardperson")

            Else
                Text = SetMode(mFormtext, "Add")
            End If
            ' This close covers the not-found branch; in the found branch the reader was already
            ' closed above.
            mySqldr.Close()

            mChkLoop = True
            myConn.Close()
        Catch ex As Exception
            ' On any failure mChkLoop stays False, the message is shown with the mErrorMsg prefix,
            ' and the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()

        ' Saving stops only when both add and edit rights are "N"; either right alone lets it go
        ' on.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub

        ' The "Add" or "Edit" caption set during loading decides the path here: "A" means the card
        ' was not found, and anything else goes to EditData.
        If ChkMode(Text) = "A" Then
            AddData()

        Else
            EditData()

        End If

    End Sub


End Class
