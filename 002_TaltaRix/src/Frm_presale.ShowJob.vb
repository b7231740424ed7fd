' Loads a job document into the presale form by its document number. ShowJob picks command and
' adapter classes by myDatabasetype: 0 for OLE DB, 1 for SQL Server and 2 for MySQL. It reopens
' the shared connection myConn, copies the matching Jobhead row into the header controls, then
' binds the grid to that job's Jobdetail rows, ordered by Item. ShowPdcode is called after loading
' and whenever the product code box loses focus, and leaving the total-reduction box runs CalTax.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class Frm_presale
    Inherits System.Windows.Forms.Form

    Private Sub ShowJob(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Try
            ' An empty code returns before any connection work, though the command object has
            ' already been created.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' The connection is closed first so its connection string can be set again before
                ' reopening.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mSqlStr As String
            Dim mDs As DataSet
            ' OLE DB binds parameters by position, so the "@Docno" name passed to AddWithValue
            ' only matters for the SQL Server and MySQL providers.
            Dim mParamName As String = If(myDatabasetype = 0, "?", "@Docno")
            mSqlStr = "Select * From Jobhead Where Docno=" & mParamName
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching Jobhead row is read. When no row matches, the form and grid
            ' keep their current contents.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.TxtJobNo.Text = mySqldr.Item("Docno")
                Me.TxtArcode.Text = mySqldr.Item("Arcode")
                Me.TxtArtitle.Text = mySqldr.Item("Artitle")
                Me.TxtArname.Text = mySqldr.Item("Arname")
                Me.TxtAraddr1.Text = mySqldr.Item("Araddr1")
                Me.TxtAraddr2.Text = mySqldr.Item("Araddr2")
                Me.TxtArtel.Text = mySqldr.Item("Artel")
                Me.TxtArfax.Text = mySqldr.Item("Arfax")
                Me.TxtPdcode.Text = mySqldr.Item("Pdcode")
                Me.TxtBrandcode.Text = mySqldr.Item("Brandcode")
                Me.TxtPdclass.Text = mySqldr.Item("Pdclass")
                Me.TxtPdSN.Text = mySqldr.Item("Machineno")
                Me.TxtErrorcode.Text = mySqldr.Item("Errorcode")
                Me.TxtErrdes1.Text = mySqldr.Item("Errdes1")
                Me.TxtErrdes2.Text = mySqldr.Item("Errdes2")
                Me.TxtErrdes3.Text = mySqldr.Item("Errdes3")
                Me.TxtErrdes4.Text = mySqldr.Item("Errdes4")
                Me.ComboArpricetype.Text = mySqldr.Item("Arpricetype")
                ' The sale type is not stored in Jobhead, so it is always reset to the first
                ' entry.
                Me.ComboSaletype.SelectedIndex = 0
                Me.TxtSendday.DateTime = mySqldr.Item("Finalday")
                Me.TxtSendtime.Text = mySqldr.Item("Finaltime")
                ' Taxtype is stored 1-based while the combo index is 0-based; for example, a
                ' Taxtype of 2 selects index 1.
                Me.ComboTaxtype.SelectedIndex = CInt(mySqldr.Item("Taxtype")) - 1
                Me.TxtTaxrate.Value = mySqldr.Item("Taxrate")
                Me.TxtTotalprice.Value = mySqldr.Item("Totalprice")
                Me.TxtTotalreduceitem.Value = mySqldr.Item("TotalReduceitem")
                Me.TxtTotalamount.Value = mySqldr.Item("Totalamount")
                Me.TxtReducepercent.Value = mySqldr.Item("Reducepercent")
                Me.TxtTotalreduce.Value = mySqldr.Item("Totalreduce")
                Me.TxtTotalall.Value = mySqldr.Item("Totalall")
                Me.TxtTotaltrade.Value = mySqldr.Item("Totaltrade")
                Me.TxtTotaltax.Value = mySqldr.Item("Totaltax")
                Me.TxtTotalcost.Value = mySqldr.Item("Totalcost")
                Me.TxtComments.Text = mySqldr.Item("Comments")
                ' The reader is closed before the detail query so the detail query can run on the
                ' same connection.
                mySqldr.Close()

                mSqlStr = "Select * From Jobdetail Where Docno=" & mParamName & " Order By Item "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSqlStr, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSqlStr, myConn)
                End Select
                ' The adapter's new command needs its own copy of the document-number parameter.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                mDs = New DataSet
                ' The detail rows are loaded into a table named Presaledetail, which then becomes
                ' the grid's data source.
                myAdapter.Fill(mDs, "Presaledetail")
                GridControl.DataSource = mDs.Tables("Presaledetail")
                If Trim(TxtPdcode.Text).Length > 0 Then Call ShowPdcode(Me.TxtPdcode.Text)
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure, such as a null column that cannot be converted for a control, shows the
            ' error text and closes the connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtPdcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPdcode.Leave
        If Trim(TxtPdcode.Text).Length > 0 Then Call ShowPdcode(Me.TxtPdcode.Text)
    End Sub

    ''' <summary>
    ''' Leaving the total-reduction box recalculates tax, so a changed reduction is reflected in the
    ''' tax.
    ''' </summary>
    Private Sub TxtTotalreduce_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        CalTax()
    End Sub

End Class
