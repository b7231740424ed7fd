' Loads one presale document's header and detail lines into this form from an OLE DB, SQL Server
' or MySQL database, and routes saves to an add or an edit path. ShowPresalehead reuses the form's
' shared connection, command, reader and adapter fields. It reopens the connection, reads the
' header row for the document number into the controls, closes the reader, then fills the detail
' grid through an adapter on the same connection. The title it sets is what SaveData later passes
' to ChkMode to choose between AddData and EditData.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_presale
    Inherits System.Windows.Forms.Form

#Region "  User Define Function  "
    Private Sub ShowPresalehead(ByVal SeekCode As String)
        Dim SqlStr As String
        ' The provider code picks the command class: 0 for OleDb, 1 for SqlClient, 2 for MySql.
        ' Any other value leaves myCmd as it was.
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select
        Try
            ' An empty code returns before any connection work. A Nothing code throws here, and
            ' the Catch block reports it.
            If SeekCode.Length = 0 Then Exit Sub
            Dim ParamName As String = "@Docno"
            ' OleDb takes positional "?" markers, so the "@Docno" name added below only has to
            ' match for the other two providers.
            If myDatabasetype = 0 Then ParamName = "?"
            With myConn
                ' The connection is closed first so its connection string can be reassigned and
                ' opened fresh.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            SqlStr = "Select * From Presalehead Where Docno=" & ParamName
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read, and HasRows tells whether the document exists.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr.Item("Docno")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtTimes.Text = mySqldr.Item("Times")
                TxtJobNo.Text = mySqldr.Item("Jobno")
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                TxtArtel.Text = mySqldr.Item("Artel")
                TxtArfax.Text = mySqldr.Item("Arfax")
                TxtPdcode.Text = mySqldr.Item("Pdcode")
                TxtPddes.Text = mySqldr.Item("Pddes")
                TxtBrandcode.Text = mySqldr.Item("Brandcode")
                TxtPdclass.Text = mySqldr.Item("Pdclass")
                TxtPdmodel.Text = mySqldr.Item("Pdmodel")
                TxtPdSN.Text = mySqldr.Item("PdSN")
                TxtErrorcode.Text = mySqldr.Item("Errorcode")
                TxtErrdes1.Text = mySqldr.Item("Errdes1")
                TxtErrdes2.Text = mySqldr.Item("Errdes2")
                TxtErrdes3.Text = mySqldr.Item("Errdes3")
                TxtErrdes4.Text = mySqldr.Item("Errdes4")
                ComboArpricetype.Text = mySqldr.Item("Arpricetype")
                ' Saletype is stored from 1 while the combo index starts at 0, so a stored 2
                ' selects index 1.
                ComboSaletype.SelectedIndex = CInt(mySqldr.Item("Saletype")) - 1
                TxtDateline.DateTime = mySqldr.Item("Dateline")
                TxtSendday.DateTime = mySqldr.Item("Sendday")
                TxtSendtime.Text = mySqldr.Item("Sendtime")
                ComboTaxtype.SelectedIndex = CInt(mySqldr.Item("Taxtype")) - 1
                TxtTaxrate.Value = mySqldr.Item("Taxrate")
                TxtTotalprice.Value = mySqldr.Item("Totalprice")
                TxtTotalreduceitem.Value = mySqldr.Item("TotalReduceitem")
                TxtTotalamount.Value = mySqldr.Item("Totalamount")
                TxtReducepercent.Value = mySqldr.Item("Reducepercent")
                TxtTotalreduce.Value = mySqldr.Item("Totalreduce")
                TxtTotalall.Value = mySqldr.Item("Totalall")
                TxtTotalcost.Value = mySqldr.Item("Totalcost")
                TxtTotaltrade.Value = mySqldr.Item("Totaltrade")
                TxtTotaltax.Value = mySqldr.Item("Totaltax")
                TxtComments.Text = mySqldr.Item("Comments")
                TxtCondition1.Text = mySqldr.Item("Condition1")
                TxtCondition2.Text = mySqldr.Item("Condition2")
                TxtCondition3.Text = mySqldr.Item("Condition3")
                TxtSalecode.Text = mySqldr.Item("Salecode")
                ' Presalestatus, unlike Saletype and Taxtype, is used as the index without an
                ' offset.
                ComboPresalestatus.SelectedIndex = mySqldr.Item("Presalestatus")
                ' The reader is closed before the detail query so the same open connection can run
                ' it.
                mySqldr.Close()

                SqlStr = "Select * From Presaledetail Where Docno=" & ParamName
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(SqlStr, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(SqlStr, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(SqlStr, myConn)
                End Select
                ' The detail query binds the same document number, so the grid shows only this
                ' header's lines.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                Dim MyDs As New DataSet
                myAdapter.Fill(MyDs, "Presaledetail")
                GridControl.DataSource = MyDs.Tables("Presaledetail")
            Else
                ' When no row matches, the controls and grid keep their earlier contents.
                mySqldr.Close()
            End If
        Catch ex As Exception
            ' On failure the error is shown and the shared connection is closed. The success path
            ' leaves it open.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' Saving goes ahead unless both the add and edit flags are "N".
        If mCanadd <> "N" Or mCanedit <> "N" Then
            ' A title that ChkMode reads as "A" sends the save to AddData, and any other mode goes
            ' to EditData.
            If ChkMode(Me.Text) = "A" Then
                AddData()
            Else
                EditData()
            End If
        Else
        End If
    End Sub

#End Region
End Class
