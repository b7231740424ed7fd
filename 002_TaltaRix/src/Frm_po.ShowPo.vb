' Loads one document into the form by a document number. The header row from Pohead fills the
' text, date and combo controls. Matching Podetail rows are bound to the grid, and Porefer rows go
' into dsPorefer. Which ADO.NET provider is used depends on myDatabasetype: 0 for OleDb, 1 for
' SqlClient and 2 for MySQL. The connection, command, adapter and reader are form-level fields
' that are reused for each query in turn. Saving checks the add and edit flags, then chooses add
' or edit from the mode held in the form caption, which ShowPo switches to Edit when it finds a
' header.
Partial Public Class Frm_po
    Inherits System.Windows.Forms.Form

#Region "Subroutine & Function"
    Private Sub ShowPo(ByVal SeekCode As String)
        Dim ds As DataSet
        Dim SqlStr As String
        Dim sdr As OleDb.OleDbDataReader
        Dim sdr1 As SqlClient.SqlDataReader
        Dim sdr2 As MySql.Data.MySqlClient.MySqlDataReader
        Dim ex As Exception
        Dim i As Integer
        Dim DocnoParam As String

        ' An empty code returns before any connection is created, so the form keeps its current
        ' contents.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If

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
        ' OleDb binds parameters by position through "?", so the name "@Docno" given to
        ' AddWithValue only matters for the other two providers.
        If myDatabasetype = 0 Then
            DocnoParam = "?"
        Else
            DocnoParam = "@Docno"
        End If
        SqlStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'Pohead
            SqlStr = "Select * From Pohead Where Docno=" & DocnoParam

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Parameters.AddWithValue("@Docno", SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' When no header row matches, nothing below runs, so the caption, the grid and
            ' dsPorefer keep whatever they held before.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                ' Fields are assigned straight from the reader, so a DBNull column raises a cast
                ' error that ends in the Catch block with the form only partly filled.
                TxtDocno.Text = mySqldr("Docno")
                TxtRefdoc.Text = mySqldr("Refdoc")
                TxtDays.DateTime = mySqldr("Days")
                TxtTimes.Text = mySqldr("Times")

                TxtApcode.Text = mySqldr("Apcode")
                TxtAptitle.Text = mySqldr("Aptitle")
                TxtApname.Text = mySqldr("Apname")
                TxtApaddr1.Text = mySqldr("Apaddr1")
                TxtApaddr2.Text = mySqldr("Apaddr2")
                TxtAptel.Text = mySqldr("Aptel")
                TxtApfax.Text = mySqldr("Apfax")
                TxtAptaxid.Text = mySqldr("Aptaxid")
                TxtApbranchcode.Text = mySqldr("Apbranchcode")
                ' Stored codes start at 1 and combo indexes at 0, so a Buytype of 2 selects the
                ' second item.
                ComboBuytype.SelectedIndex = CInt(mySqldr("Buytype")) - 1
                TxtDateline.DateTime = mySqldr("Dateline")
                TxtSendday.DateTime = mySqldr("Sendday")
                ComboTaxtype.SelectedIndex = CInt(mySqldr("Taxtype")) - 1
                TxtTaxrate.Value = mySqldr("Taxrate")

                TxtTotalamount.Value = mySqldr("Totalamount")
                TxtReducepercent.Value = mySqldr("Reducepercent")
                TxtTotalreduce.Value = mySqldr("Totalreduce")
                TxtTotalall.Value = mySqldr("Totalall")
                TxtTotaltrade.Value = mySqldr("Totaltrade")
                TxtTotaltax.Value = mySqldr("Totaltax")
                TxtComments.Text = mySqldr("Comments")
                ' The reader is closed before the adapters run, because an open reader on myConn
                ' would block the later queries on the same connection.
                mySqldr.Close()

                'Podetail
                SqlStr = "Select * From Podetail Where Docno=" & DocnoParam
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(SqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(SqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(SqlStr, myConn)
                End Select
                ' Each adapter gets a new command, so the document number has to be added again as
                ' a parameter.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                ds = New DataSet
                ' Fill runs on the connection that is already open and leaves it open for the
                ' Porefer query.
                myAdapter.Fill(ds, "Podetail")
                GridControl.DataSource = ds.Tables("Podetail")

                'Porefer
                SqlStr = "Select * From Porefer Where Docno=" & DocnoParam
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(SqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(SqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(SqlStr, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                ' dsPorefer is a form field, so the reference rows stay available to other methods
                ' after this routine returns.
                dsPorefer = New DataSet
                myAdapter.Fill(dsPorefer, "Porefer")
            End If

            ' On the found path the reader is already closed and closing it again has no effect;
            ' on the not-found path this is where it gets closed.
            mySqldr.Close()
            myConn.Close()
        Catch ex
            ' The provider's error text is appended to mErrorMsg, and the connection is closed so
            ' the next call starts fresh.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Toolbar Event"
    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
#End Region

#Region "Save Modify Data"
    Private Sub SaveData()
        ' Saving is blocked only when both the add and the edit permissions are "N".
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        ' Only mode "A" read from the caption runs AddData; any other mode, including the Edit
        ' that ShowPo sets, runs EditData.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

#End Region

End Class
