' Loads one job document into this form and lets the user renumber payment rows or pick a job by
' barcode. ShowJob opens a connection of the provider chosen by myDatabasetype, copies the Jobhead
' row for the given document number into the header controls, then binds the grid to the matching
' Jobdetail rows ordered by Item and calls CalTaxPaytype. The barcode button shows a dialog and,
' when it leaves a non-blank code in myFormParameterStrA, reloads through ShowJob.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    Private Sub ShowJob(ByVal SeekCode As String)
        ' Provider codes are 0 for OleDb, 1 for SQL Server and 2 for MySQL; any other value leaves
        ' myConn as it was.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Try
            ' An empty code returns before any connection is opened.
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mySql As String
            Dim myParam As String
            ' OleDb binds by position with "?" placeholders, while SqlClient and MySQL bind by
            ' name, so there the added name must match @Docno.
            If myDatabasetype = 0 Then myParam = "?" Else myParam = "@Docno"
            mySql = "Select * From Jobhead Where Docno=" & myParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
                ' The parameter is cleared so the next use of myCmd starts without it.
                .Parameters.Clear()
            End With
            ' When no row matches, the controls keep their previous values and only the reader and
            ' connection are closed.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' A DBNull column fails the conversion and goes to the Catch, leaving the
                ' remaining fields unset.
                TxtJobNo.Text = mySqldr.Item("Docno")
                ' Stored codes start at 1 and the combo indexes start at 0, so Servicetype 1
                ' selects the first entry.
                ComboServicetype.SelectedIndex = CInt(mySqldr.Item("Servicetype")) - 1
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                TxtArtel.Text = mySqldr.Item("Artel")
                TxtArfax.Text = mySqldr.Item("Arfax")
                TxtArmobile.Text = mySqldr.Item("Armobile")
                TxtAremail.Text = mySqldr.Item("Aremail")
                TxtArwebsite.Text = mySqldr.Item("Arwebsite")
                TxtArtaxid.Text = mySqldr.Item("Artaxid")
                TxtArbranchcode.Text = mySqldr.Item("Arbranchcode")

                ComboArpricetype.Text = mySqldr.Item("Arpricetype")
                TxtPdcode.Text = mySqldr.Item("Pdcode")
                TxtBrandcode.Text = mySqldr.Item("Brandcode")
                TxtPdclass.Text = mySqldr.Item("Pdclass")
                TxtMachineno.Text = mySqldr.Item("Machineno")
                TxtErrorcode.Text = mySqldr.Item("Errorcode")
                TxtErrdes1.Text = mySqldr.Item("Errdes1")
                TxtErrdes2.Text = mySqldr.Item("Errdes2")
                TxtErrdes3.Text = mySqldr.Item("Errdes3")
                TxtErrdes4.Text = mySqldr.Item("Errdes4")
                TxtAccessory1.Text = mySqldr.Item("Accessory1")
                TxtAccessory2.Text = mySqldr.Item("Accessory2")
                TxtMachineENV1.Text = mySqldr.Item("MachineENV1")
                TxtMachineENV2.Text = mySqldr.Item("MachineENV2")
                ComboWarrantytype.SelectedIndex = CInt(mySqldr.Item("Warrantytype")) - 1
                TxtWarrantycardno.Text = mySqldr.Item("Warrantycardno")
                TxtWarrantyexp.Text = mySqldr.Item("Warrantyexp")
                TxtTransferjobno.Text = mySqldr.Item("Transferjobno")
                ComboJobtype.SelectedIndex = CInt(mySqldr.Item("Jobtype")) - 1
                ComboPaytype.SelectedIndex = CInt(mySqldr.Item("Paytype")) - 1
                TxtSendday.DateTime = mySqldr.Item("Finalday")
                ComboTaxtype.SelectedIndex = CInt(mySqldr.Item("Taxtype")) - 1
                TxtTaxrate.Value = mySqldr.Item("Taxrate")
                TxtTotalamount.Value = mySqldr.Item("Totalamount")
                TxtReducepercent.Value = mySqldr.Item("Reducepercent")
                TxtTotalreduce.Value = mySqldr.Item("Totalreduce")
                TxtTotalall.Value = mySqldr.Item("Totalall")
                TxtTotaltrade.Value = mySqldr.Item("Totaltrade")
                TxtTotaltax.Value = mySqldr.Item("Totaltax")
                TxtComments.Text = mySqldr.Item("Comments")
                ' The reader must be closed before the adapter runs its query on the same open
                ' connection.
                mySqldr.Close()

                mySql = "Select * From Jobdetail Where Docno=" & myParam & " Order By Item "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                End Select
                ' The adapter has its own new command, so the document number is bound again here.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                Dim myDataset As New DataSet
                myAdapter.Fill(myDataset, "Jobdetail")
                GridControl.DataSource = myDataset.Tables("Jobdetail")
                ' Tax and pay figures are recalculated only after the detail rows are bound.
                CalTaxPaytype()
            End If

            ' Closing here also covers the no-row path; closing an already closed reader does
            ' nothing.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Errors are shown prefixed by mErrorMsg and the connection is still closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

    Private Sub BtnSortItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSortItem.Click
        GridViewPay.MoveFirst()
        ' The grid's Item values are rewritten from 1 upward in the current row order, so three
        ' rows become 1, 2 and 3.
        For mLoop As Integer = 1 To GridViewPay.RowCount
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Item"), mLoop)
            GridViewPay.MoveNext()
        Next
        ' Focus is moved back to the first row after numbering.
        GridViewPay.MoveFirst()
    End Sub


    Private Sub BtnBarcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBarcode.Click
        Dim FormBarcode As New Frm_barcodejob
        ' This form's Name is put into the dialog's LabelChkFrm before it is shown.
        FormBarcode.LabelChkFrm.Text = Me.Name
        FormBarcode.ShowDialog(Me)
        ' myFormParameterStrA is read after the dialog closes; a blank or whitespace-only value
        ' skips the reload.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowJob(myFormParameterStrA)
        End If
    End Sub

End Class
