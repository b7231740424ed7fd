' Fills a goods-receipt form from a purchase order. ShowPO reads the order header into the form
' controls and loads its detail lines into the grid. It also builds an in-memory Recvrefer table
' from the order's Porefer rows. ClearRecvdetail rebinds the grid to a Recvdetail query, and
' BtnLinkopen runs it before ShowLinkRecv when the search dialog leaves tables in the shared
' myDataset. The methods share form-level fields (myConn, myCmd, myAdapter, mySqldr, dsRecvrefer)
' and build a connection for the provider selected by myDatabasetype: 0 OleDb, 1 SqlClient, 2
' MySQL.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    Private Sub ShowPO(ByVal SeekCode As String)
        ' An empty code returns before any state changes, so mChkLoop keeps whatever value it had.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        ' mChkLoop is cleared first, so any exception leaves it False; it turns True only at the
        ' end of the Try.
        mChkLoop = False
        ' A myDatabasetype outside 0 to 2 leaves myConn and myCmd as they were from earlier calls.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim strSql As String = ""
        Dim myDs As DataSet
        Dim rowx As DataRow
        Dim dtRecvrefer As DataTable
        ' OleDb binds "?" placeholders by position, so the parameter added as "@Docno" still fills
        ' the single slot; the other providers match "@Docno" by name.
        Dim prmDocno As String = If(myDatabasetype = 0, "?", "@Docno")
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            strSql = "Select * From POhead Where Docno=" & prmDocno
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Read is called once and HasRows checks for any result, so only the first matching
            ' header row reaches the form.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Each column is assigned straight to a control, so a DBNull value in any of them
                ' raises and ends up in the Catch.
                TxtPodoc.Text = mySqldr("Docno")
                TxtRefdoc.Text = ""
                TxtTimes.Text = Timenow()
                TxtDays.DateTime = Now.Date
                TxtApcode.Text = mySqldr("Apcode")
                TxtAptitle.Text = mySqldr("Aptitle")
                TxtApname.Text = mySqldr("Apname")
                TxtApaddr1.Text = mySqldr("Apaddr1")
                TxtApaddr2.Text = mySqldr("Apaddr2")
                TxtAptel.Text = mySqldr("Aptel")
                TxtApfax.Text = mySqldr("Apfax")
                TxtAptaxid.Text = mySqldr("Aptaxid")
                TxtApbranchcode.Text = mySqldr("Apbranchcode")
                ' Buytype is stored 1-based and the combo index is 0-based, so a stored 2 selects
                ' the second entry; Taxtype below is mapped the same way.
                ComboBuytype.SelectedIndex = CInt(mySqldr("Buytype")) - 1
                TxtDateline.DateTime = mySqldr("Dateline")
                ComboTaxtype.SelectedIndex = CInt(mySqldr("Taxtype")) - 1
                TxtTaxdoc.Text = ""
                TxtTaxrate.Value = mySqldr("Taxrate")
                TxtTotalamount.Value = mySqldr("Totalamount")
                TxtReducepercent.Value = mySqldr("Reducepercent")
                TxtTotalreduce.Value = mySqldr("Totalreduce")
                TxtTotalall.Value = mySqldr("Totalall")
                TxtTotaltrade.Value = mySqldr("Totaltrade")
                TxtTotaltax.Value = mySqldr("Totaltax")
                TxtComments.Text = mySqldr("Comments")

                ComboBuystatus.SelectedIndex = 0
                ' The header reader is closed before the adapter runs on the same connection,
                ' because a connection with an open reader cannot run another command on the
                ' SqlClient and MySQL providers.
                mySqldr.Close()
                strSql = "Select * From Podetail Where Docno=" & prmDocno & " Order By Item "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                ' The adapter's command is a new object, so it needs its own Docno parameter; the
                ' one on myCmd does not carry over.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                myDs = New DataSet
                myAdapter.Fill(myDs, "Podetail")
                GridControl.DataSource = myDs.Tables("Podetail")

                '--------- Referen doc tacso ring.. -----------
                strSql = "Select * From Recvrefer  Where Docno='Blank' "
                ' The Recvrefer query loads that table's columns, plus any rows whose Docno is
                ' 'Blank', into dsRecvrefer so new rows can be added with a matching schema.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                dsRecvrefer = New DataSet
                myAdapter.Fill(dsRecvrefer, "Recvrefer")
                dtRecvrefer = dsRecvrefer.Tables("Recvrefer")
                strSql = "Select * From Porefer  Where Docno=" & prmDocno & " Order by Poitem"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                ' Each Porefer row becomes one Recvrefer row tied to the receipt number in
                ' TxtDocno, with Recvitem copied from Poitem, Recvquan starting at 0 and
                ' Remainstatus "1". The rows stay in dsRecvrefer and are not written to the
                ' database here.
                While mySqldr.Read
                    rowx = dtRecvrefer.NewRow
                    rowx("Docno") = TxtDocno.Text
                    rowx("Recvitem") = mySqldr("Poitem")
                    rowx("Podoc") = mySqldr("Docno")
                    rowx("Poitem") = mySqldr("Poitem")
                    rowx("Opendoc") = mySqldr("Opendoc")
                    rowx("Jobno") = mySqldr("Jobno")
                    rowx("Openitem") = mySqldr("Openitem")
                    rowx("Openstcode") = mySqldr("Openstcode")
                    rowx("Openquan") = mySqldr("Openquan")
                    rowx("Recvquan") = 0
                    rowx("Remainstatus") = "1"
                    dtRecvrefer.Rows.Add(rowx)
                End While
            End If
            ' This is also reached when no header row was found, and it closes the reader opened
            ' for the header query.
            mySqldr.Close()
            myConn.Close()
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the totals through CalTax when focus leaves the deposit box.
    ''' </summary>
    Private Sub TxtTotaldiposit_Leave(sender As Object, e As EventArgs)
        CalTax()

    End Sub

    Private Sub BtnLinkopen_Click(sender As Object, e As EventArgs) Handles BtnLinkopen.Click
        ' The dialog is modal, so myDataset is read only after it closes.
        Dim frm As New Frm_seekopenstatus
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        ' A non-empty myDataset means the dialog returned a selection. The grid is reset before
        ' ShowLinkRecv fills the form from it.
        If myDataset.Tables.Count > 0 Then
            ClearRecvdetail()
            ShowLinkRecv(myDataset)
        End If
        ' The tables are cleared in either case, so the next click starts from an empty myDataset.
        myDataset.Tables.Clear()
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the Recvdetail columns, using its own connection opened and closed
    ''' within the call.
    ''' </summary>
    Private Sub ClearRecvdetail()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim strSql As String

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            strSql = "Select * From Recvdetail Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
            End Select
            Dim myDs As New DataSet
            myDs.Clear()
            myAdapter.Fill(myDs, "Recvdetail")
            ' This binding replaces any PO detail table ShowPO had put in the grid.
            GridControl.DataSource = myDs.Tables("Recvdetail")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
