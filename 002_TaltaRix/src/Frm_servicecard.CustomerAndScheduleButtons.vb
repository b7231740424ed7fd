' Loads a customer's details into the service card form and runs the schedule-calculation dialog.
' ShowArcode reads one customer row and that customer's phone rows over the shared connection
' myConn. It writes the results into the form's text boxes and credit fields. BtnCalc_Click and
' BtnEdit_Click both check the contract dates first. They pass a zero-based month and a year pair
' to Frm_calccard through the shared myFormParameterStr fields, read that dialog's results back
' from the same fields, and then call CalcCard. The provider-specific command, connection and
' adapter types are chosen by myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is MySQL.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    Private Sub ShowArcode(ByVal SeekCode As String)
        Dim sqlstring As String
        ' The command type must match the provider of myConn, and the adapter casts further down
        ' assume the same.
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select
        ' The credit fields are reset before any lookup, so an empty code, an unknown customer or
        ' an error leaves both at 0.
        mArCreditday = 0
        mArCreditmoney = 0
        Try
            ' An empty code returns here, but the Finally block still closes myConn.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds parameters by position with "?", while SqlClient and MySQL bind by name,
            ' so the single "@Arcode" value added below works for all three providers.
            Dim myParamName As String = If(myDatabasetype = 0, "?", "@Arcode")
            sqlstring = "Select * From Arcode Where Arcode=" & myParamName & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstring
                .Connection = myConn
                .Parameters.AddWithValue("@Arcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used; when nothing matches, the customer text boxes
            ' keep whatever they showed before.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                mArCreditday = mySqldr.Item("Arcreditday")
                mArCreditmoney = mySqldr.Item("Arcreditmoney")

                ' The reader is closed first because the adapter below runs a second query on the
                ' same open connection.
                mySqldr.Close()

                sqlstring = "Select * From Arphone Where Arcode=" & myParamName & " "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        ' The CType cast throws if myConn is not an OleDbConnection, and the catch
                        ' block then reports the error.
                        myAdapter.SelectCommand = New OleDbCommand(sqlstring, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(sqlstring, CType(myConn, SqlConnection))
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(sqlstring, CType(myConn, MySqlConnection))
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Arcode", SeekCode)
                Dim myds = New DataSet
                myAdapter.Fill(myds, "Arphone")

                Dim myTable As DataTable
                myTable = myds.Tables("Arphone")
                Dim i As Integer
                Dim myArtel As String
                Dim myArmobile As String
                Dim myArfax As String

                ' The phone boxes are cleared so that a customer with no phone rows shows blanks
                ' instead of the previous customer's numbers.
                TxtArmobile.Text = ""
                TxtArtel.Text = ""
                TxtArfax.Text = ""
                myArtel = ""
                myArmobile = ""
                myArfax = ""


                If myTable.Rows.Count > 0 Then
                    For i = 0 To myTable.Rows.Count - 1
                        ' Types map as 1 to mobile, 2 or 3 to telephone, and 4 to fax. For
                        ' example, rows (1,"081"), (2,"02"), (1,"089") give mobile "081,089," and
                        ' telephone "02," before the trailing commas are cut off.
                        If myTable.Rows(i)("Arphonetype") = "1" Then
                            TxtArmobile.Text = myArmobile & myTable.Rows(i)("Arphoneno") & ","
                        End If
                        If myTable.Rows(i)("Arphonetype") = "2" Or myTable.Rows(i)("Arphonetype") = "3" Then
                            TxtArtel.Text = myArtel & myTable.Rows(i)("Arphoneno") & ","
                        End If
                        If myTable.Rows(i)("Arphonetype") = "4" Then
                            TxtArfax.Text = myArfax & myTable.Rows(i)("Arphoneno") & ","
                        End If
                        ' The running strings are refreshed from the boxes after each row, so the
                        ' next append keeps the earlier numbers of the same type.
                        myArmobile = TxtArmobile.Text
                        myArtel = TxtArtel.Text
                        myArfax = TxtArfax.Text
                    Next
                End If

                Dim mLength As Integer
                ' This cuts off the trailing comma; a box that got no numbers has length 0 and is
                ' left as is.
                mLength = Trim(TxtArmobile.Text).Length
                If mLength > 0 Then
                    TxtArmobile.Text = Mid(TxtArmobile.Text, 1, mLength - 1)
                End If

                mLength = Trim(TxtArtel.Text).Length
                If mLength > 0 Then
                    TxtArtel.Text = Mid(TxtArtel.Text, 1, mLength - 1)
                End If

                mLength = Trim(TxtArfax.Text).Length
                If mLength > 0 Then
                    TxtArfax.Text = Mid(TxtArfax.Text, 1, mLength - 1)
                End If
            End If
        Catch ex As Exception
            ' myConn is closed here and again in Finally.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalc.Click
        ' Only the date parts are compared, so a begin and end on the same day pass.
        If TxtBegincontract.DateTime.Date > TxtEndcontract.DateTime.Date Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub
        End If
        ' A new connection and command replace the shared myConn and myCmd that ShowArcode also
        ' uses.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim sqlstring As String
        sqlstring = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim myParamName As String = If(myDatabasetype = 0, "?", "@Cardno")
            sqlstring = "Select * From  Servicecarddetail  Where Cardno=" & myParamName & "  "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstring
                .Connection = myConn
                .Parameters.AddWithValue("@Cardno", TxtCardno.Text)
                mySqldr = .ExecuteReader

            End With

            ' If detail rows already exist for this card number, the user must confirm with Yes to
            ' continue; No closes everything and leaves the form unchanged.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
            End If
            mySqldr.Close()

            Dim ocalc As New Frm_calccard
            ocalc.Location = New Point(129, 101)
            ' Month minus 1 gives a zero-based month, so a begin date in March sends A = "2" and B
            ' = its year; C and D carry the end date the same way.
            myFormParameterStrA = CStr(Month(TxtBegincontract.DateTime.Date) - 1)
            myFormParameterStrB = CStr(Year(TxtBegincontract.DateTime.Date))
            myFormParameterStrC = CStr(Month(TxtEndcontract.DateTime.Date) - 1)
            myFormParameterStrD = CStr(Year(TxtEndcontract.DateTime.Date))
            ' The dialog is modal, so the lines below run only after it closes, when the six
            ' shared fields hold whatever the dialog left in them.
            ocalc.ShowDialog(Me)

            ' Here A to F carry the dialog's results rather than the values sent in, and they are
            ' copied into the condition, date, begin and end fields that CalcCard works from.
            TxtCondition.Text = myFormParameterStrA
            TxtDate.Text = myFormParameterStrB
            TxtBeginmonth.Text = myFormParameterStrC
            TxtBeginyear.Text = myFormParameterStrD
            TxtEndmonth.Text = myFormParameterStrE
            TxtEndyear.Text = myFormParameterStrF
            ' CalcCard runs only when the dialog left a non-empty value in A.
            If TxtCondition.Text <> "" Then
                CalcCard("N")
            End If

            ' All six shared fields are cleared so that no values carry over into the next use of
            ' the dialog.
            myFormParameterStrA = ""
            myFormParameterStrB = ""
            myFormParameterStrC = ""
            myFormParameterStrD = ""
            myFormParameterStrE = ""
            myFormParameterStrF = ""

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        If TxtBegincontract.DateTime.Date > TxtEndcontract.DateTime.Date Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        ' With no schedule rows there is no last appointment to start from, so nothing happens.
        If GridView.RowCount = 0 Then Exit Sub

        Dim ocalc As New Frm_calccard
        Dim rowhandledown As Integer
        ocalc.Location = New Point(129, 101)
        rowhandledown = GridView.FocusedRowHandle
        ' MoveLast focuses the last grid row, so Dayappoint is read from the final appointment,
        ' and the grid's focus stays moved after this handler.
        GridView.MoveLast()
        ' The range sent to the dialog starts at the last appointment's month and year, zero-based
        ' as in BtnCalc_Click, and ends at the contract end date.
        myFormParameterStrA = CStr(Month(CDate(GridView.GetFocusedRowCellValue("Dayappoint"))) - 1)
        myFormParameterStrB = CStr(Year(CDate(GridView.GetFocusedRowCellValue("Dayappoint"))))
        myFormParameterStrC = CStr(Month(TxtEndcontract.DateTime) - 1)
        myFormParameterStrD = CStr(Year(TxtEndcontract.DateTime))
        ocalc.ShowDialog(Me)

        TxtCondition.Text = myFormParameterStrA
        TxtDate.Text = myFormParameterStrB
        TxtBeginmonth.Text = myFormParameterStrC
        TxtBeginyear.Text = myFormParameterStrD
        TxtEndmonth.Text = myFormParameterStrE
        TxtEndyear.Text = myFormParameterStrF
        If TxtCondition.Text <> "" Then
            ' This calls CalcCard with "Y", unlike BtnCalc_Click's "N", and no database check for
            ' existing detail rows is made first.
            CalcCard("Y")
        End If

    End Sub
End Class
