' Loads one job bill into the form by document number. It opens the shared connection myConn and
' reads the Jobbillhead row through myCmd and the reader mySqldr, copying each column into its
' control. It then fills the GridControl with the bill's Jobbilldetail rows and the GridControlPay
' with its Jobbillpay rows, both ordered by Item, using myAdapter. The provider classes are chosen
' by myDatabasetype: 0 for OleDb, 1 for SQL Server and 2 for MySQL. The connection is closed after
' a load, after a miss, and after an error, which is shown in a message box.
Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    Private Sub ShowDocBill(ByVal SeekCode As String)
        ' OleDb binds parameters by position and needs a "?" placeholder, while SQL Server and
        ' MySQL bind by name. So myParam is used both in the query text and as the parameter name.
        Dim myParam As String = "@Docno"
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
                myParam = "?"
            Case 1
                myCmd = New SqlClient.SqlCommand
                myParam = "@Docno"
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
                myParam = "@Docno"
        End Select
        Dim myDataSet As DataSet
        Dim mySqlSelect As String
        Try
            ' An empty code returns before the connection is touched. A Nothing code throws here,
            ' so it goes to the Catch block instead.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' ConnectionString can only be assigned while the connection is closed, so a
                ' connection left open elsewhere is closed first.
                If myConn.State = ConnectionState.Open Then myConn.Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySqlSelect = "Select * From Jobbillhead Where Docno=" & myParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlSelect
                .Connection = myConn
                .Parameters.AddWithValue(myParam, SeekCode)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first matching header row is read. HasRows tells whether the query returned
            ' any rows at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The title switches to edit mode only when the bill exists. A miss leaves the
                ' form's mode and fields as they were.
                Text = SetMode(mFormtext, "Edit")
                ' A DBNull value in any column cannot be converted for a control. It raises an
                ' error that lands in the Catch block, leaving the form partly filled.
                TxtDocno.Text = mySqldr("Docno")
                TxtJobNo.Text = mySqldr("JobNo")
                ' The stored codes are 1-based while combo indexes start at 0. A Servicetype of 2
                ' selects index 1, the second entry.
                ComboServicetype.SelectedIndex = mySqldr("Servicetype") - 1
                TxtTimes.Text = mySqldr("Times")
                TxtDays.DateTime = mySqldr("Days")
                TxtArcode.Text = mySqldr("Arcode")
                TxtArtitle.Text = mySqldr("Artitle")
                TxtArname.Text = mySqldr("Arname")
                TxtAraddr1.Text = mySqldr("Araddr1")
                TxtAraddr2.Text = mySqldr("Araddr2")
                TxtArtel.Text = mySqldr("Artel")
                TxtArfax.Text = mySqldr("Arfax")
                TxtArmobile.Text = mySqldr("Armobile")
                TxtAremail.Text = mySqldr("Aremail")
                TxtArwebsite.Text = mySqldr("Arwebsite")
                TxtArtaxid.Text = mySqldr("Artaxid")
                TxtArbranchcode.Text = mySqldr("Arbranchcode")
                ComboArpricetype.Text = mySqldr("Arpricetype")
                TxtPdcode.Text = mySqldr("Pdcode")
                TxtBrandcode.Text = mySqldr("Brandcode")
                TxtPdclass.Text = mySqldr("Pdclass")
                TxtMachineno.Text = mySqldr("Machineno")
                TxtErrorcode.Text = mySqldr("Errorcode")
                TxtErrdes1.Text = mySqldr("Errdes1")
                TxtErrdes2.Text = mySqldr("Errdes2")
                TxtErrdes3.Text = mySqldr("Errdes3")
                TxtErrdes4.Text = mySqldr("Errdes4")
                TxtAccessory1.Text = mySqldr("Accessory1")
                TxtAccessory2.Text = mySqldr("Accessory2")
                TxtMachineENV1.Text = mySqldr("MachineENV1")
                TxtMachineENV2.Text = mySqldr("MachineENV2")
                ComboWarrantytype.SelectedIndex = mySqldr("Warrantytype") - 1
                TxtWarrantycardno.Text = mySqldr("Warrantycardno")
                TxtWarrantyexp.Text = mySqldr("Warrantyexp")
                TxtTransferjobno.Text = mySqldr("Transferjobno")
                ComboJobtype.SelectedIndex = mySqldr("Jobtype") - 1
                ComboPaytype.SelectedIndex = mySqldr("Paytype") - 1
                ComboSaletype.SelectedIndex = mySqldr("Saletype") - 1
                TxtDateline.DateTime = mySqldr("Dateline")
                TxtSendday.DateTime = mySqldr("Sendday")
                TxtMachinelocationcode.Text = mySqldr("Machinelocationcode")
                TxtMachinelocationdes.Text = mySqldr("Machinelocationdes")
                ComboTaxtype.SelectedIndex = mySqldr("Taxtype") - 1
                TxtServicetaxdoc.Text = mySqldr("Servicetaxdoc")
                TxtTaxrate.Value = mySqldr("Taxrate")
                TxtTotalamount.Value = mySqldr("Totalamount")
                TxtReducepercent.Value = mySqldr("Reducepercent")
                TxtTotalreduce.Value = mySqldr("Totalreduce")
                TxtTotalall.Value = mySqldr("Totalall")
                TxtTotaltrade.Value = mySqldr("Totaltrade")
                TxtTotaltax.Value = mySqldr("Totaltax")
                TxtComments.Text = mySqldr("Comments")
                ' Only the value "3" ticks the box. Any other status clears it.
                If mySqldr("Salestatus") = "3" Then
                    CheckBoxSalestatus.Checked = True
                Else
                    CheckBoxSalestatus.Checked = False
                End If
                ' The reader must be closed before the adapters reuse myConn, since the connection
                ' serves one open reader at a time.
                mySqldr.Close()
                mySqlSelect = "Select * From Jobbilldetail Where Docno=" & myParam & " Order By Item "
                Select Case myDatabasetype
                    Case 0
                        ' Each adapter needs a command of its own provider, so myConn is cast to
                        ' that provider's connection type.
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlSelect, CType(myConn, OleDb.OleDbConnection))
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlSelect, CType(myConn, SqlClient.SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlSelect, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                ' The same code is bound again because this is a new command. With OleDb the "?"
                ' is matched by position.
                myAdapter.SelectCommand.Parameters.AddWithValue(myParam, SeekCode)
                myDataSet = New DataSet
                ' Fill runs on the already open connection and leaves it open, so the payment
                ' query below can reuse it.
                myAdapter.Fill(myDataSet, "Jobbilldetail")
                ' A new DataSet is made for each query, so each grid is bound to its own table.
                GridControl.DataSource = myDataSet.Tables("Jobbilldetail")
                ' Payment rows repeat the detail pattern with the same Docno value.
                mySqlSelect = "Select * From Jobbillpay Where Docno=" & myParam & " Order By Item"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlSelect, CType(myConn, OleDb.OleDbConnection))
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlSelect, CType(myConn, SqlClient.SqlConnection))
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlSelect, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(myParam, SeekCode)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, "Jobbillpay")
                GridControlPay.DataSource = myDataSet.Tables("Jobbillpay")
                ' The connection is closed here when the bill was found.
                myConn.Close()
            Else
                ' No header row was found, so the detail and payment grids keep their previous
                ' data.
                mySqldr.Close()
                myConn.Close()
            End If
        Catch ex As Exception
            ' The error text is shown after the prefix mErrorMsg, and the connection is closed so
            ' the next call can reassign it.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
End Class
