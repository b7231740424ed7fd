' Looks up a document code for a return form. It first checks Camebackhead for a return whose
' Refdoc already matches the code; if one is found, it warns the user and resets the form.
' Otherwise it loads the matching Camehead header into the text boxes and copies its Camedetail
' lines into the grid. ShowCame builds its connection, command and adapters from myDatabasetype
' and works through the class fields myConn, myCmd, mySqldr and myAdapter, closing the connection
' on every path after opening it. Editing an Stcode grid cell passes the new value to
' ShowSeekStcode when mChkLoop allows it.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_cameback
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' An empty code returns before any connection is created, so the form is left unchanged.
    ''' </summary>
    Private Sub ShowCame(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub

        ' 0 selects OleDb for Access, 1 SqlClient for SQL Server and 2 the MySQL provider; any
        ' other value leaves myConn and myCmd holding whatever they held before the call.
        Select Case myDatabasetype
            Case 0  'Ms.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1  'Ms.SQLServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2  'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mDataSet As DataSet
        Dim i As Integer
        ' OleDb binds parameters by position with "?", so the "@SeekCode" name only matters for
        ' the other two providers. For example, the first query reads "Where Refdoc=? " on Access
        ' and "Where Refdoc=@SeekCode " on SQL Server or MySQL.
        Dim mParam As String = "@SeekCode"
        If myDatabasetype = 0 Then mParam = "?"

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Camebackhead Where Refdoc=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                ' The shared command is cleared first because the Camehead query below reuses it
                ' with its own single parameter.
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            ' HasRows reports whether the query returned any row, whatever Read returned, so any
            ' existing return that references this code takes the warning branch.
            If mySqldr.HasRows = True Then
                ' After the warning, the header fields are emptied, the date is set to now and the
                ' total to zero, so the form no longer shows the matched document.
                MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtRefdoc.Text = ""
                TxtApcode.Text = ""
                TxtAptitle.Text = ""
                TxtApname.Text = ""
                TxtApaddr1.Text = ""
                TxtApaddr2.Text = ""
                TxtAptel.Text = ""
                TxtApfax.Text = ""
                TxtDateline.DateTime = Date.Now
                TxtPersoncode.Text = ""
                TxtPersontitle.Text = ""
                TxtPersonname.Text = ""
                TxtTotalcost.Value = 0D
                TxtComments.Text = ""
                mySqldr.Close()

                ' The grid is rebound to Camebackdetail using a filter on the literal 'Blank', so
                ' it shows the return-detail columns rather than the lines of any real document.
                mSql = "Select * From Camebackdetail Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0  'Ms.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1  'Ms.SQLServer
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                    Case 2  'MySQL
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                mDataSet = New DataSet
                ' The table is named in the Fill call so that the next line can pick it out of the
                ' DataSet by that name.
                myAdapter.Fill(mDataSet, "Camebackdetail")
                GridControl.DataSource = mDataSet.Tables("Camebackdetail")
                myConn.Close()
                ' Exit Sub skips the Camehead lookup; the connection was already closed on the
                ' line above.
                Exit Sub
            End If

            ' The first reader is closed so that the next ExecuteReader on the same connection
            ' does not meet an open reader.
            mySqldr.Close()
            mSql = "Select * From Camehead Where Docno=" & mParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' The Camehead Docno becomes the reference document, and each header column is
                ' copied into the control with the matching name.
                TxtRefdoc.Text = mySqldr.Item("Docno")
                TxtApcode.Text = mySqldr.Item("Apcode")
                TxtAptitle.Text = mySqldr.Item("Aptitle")
                TxtApname.Text = mySqldr.Item("Apname")
                TxtApaddr1.Text = mySqldr.Item("Apaddr1")
                TxtApaddr2.Text = mySqldr.Item("Apaddr2")
                TxtAptel.Text = mySqldr.Item("Aptel")
                TxtApfax.Text = mySqldr.Item("Apfax")
                TxtDateline.DateTime = mySqldr.Item("Dateline")
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersontitle.Text = mySqldr.Item("Persontitle")
                TxtPersonname.Text = mySqldr.Item("Personname")
                TxtTotalcost.Value = mySqldr.Item("Totalcost")
                TxtComments.Text = mySqldr.Item("Comments")
                ' The reader is closed here because the adapters below run on the same connection.
                mySqldr.Close()

                ' The grid is bound to the Camebackdetail layout first, so the lines added below
                ' go into a table with the return-detail columns.
                mSql = "Select * From Camebackdetail Where Docno='Blank'"
                Select Case myDatabasetype
                    Case 0  'Ms.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1  'Ms.SQLServer
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                    Case 2  'MySQL
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "Camebackdetail")
                GridControl.DataSource = mDataSet.Tables("Camebackdetail")

                ' The Camedetail lines are read in Item order, so the grid rows follow that order.
                mSql = "Select * From Camedetail Where Docno=" & mParam & " Order By Item "
                Select Case myDatabasetype
                    Case 0  'Ms.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1  'Ms.SQLServer
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                    Case 2  'MySQL
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                ' Unlike the Camebackdetail query, this query carries the code, so the parameter
                ' goes on the adapter's own SelectCommand, since myCmd is not used here.
                myAdapter.SelectCommand.Parameters.AddWithValue("@SeekCode", SeekCode)
                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "Camedetail")

                ' Each AddNewRow focuses a new row, and the SetFocusedRowCellValue calls that
                ' follow fill that row. For example, three Camedetail rows give three grid rows,
                ' filled one after another.
                If mDataSet.Tables("Camedetail").Rows.Count > 0 Then
                    For i = 0 To mDataSet.Tables("Camedetail").Rows.Count - 1
                        GridView.AddNewRow()
                        GridView.SetFocusedRowCellValue(GridView.Columns("Item"), mDataSet.Tables("Camedetail").Rows(i)("Item"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("JobNo"), mDataSet.Tables("Camedetail").Rows(i)("JobNo"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mDataSet.Tables("Camedetail").Rows(i)("Stcode"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mDataSet.Tables("Camedetail").Rows(i)("Stdes"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mDataSet.Tables("Camedetail").Rows(i)("Stitem"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mDataSet.Tables("Camedetail").Rows(i)("Stcount"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mDataSet.Tables("Camedetail").Rows(i)("Locationmain"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mDataSet.Tables("Camedetail").Rows(i)("Stcut"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mDataSet.Tables("Camedetail").Rows(i)("Layer"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mDataSet.Tables("Camedetail").Rows(i)("Box"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mDataSet.Tables("Camedetail").Rows(i)("Channel"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mDataSet.Tables("Camedetail").Rows(i)("Cuttype"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mDataSet.Tables("Camedetail").Rows(i)("Costtype"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mDataSet.Tables("Camedetail").Rows(i)("SNtype"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mDataSet.Tables("Camedetail").Rows(i)("SN"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), mDataSet.Tables("Camedetail").Rows(i)("Quan"))
                        ' The grid's Addquan column takes the source's Cutquan field; every other
                        ' column here is copied from the field of the same name.
                        GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), mDataSet.Tables("Camedetail").Rows(i)("Cutquan"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), mDataSet.Tables("Camedetail").Rows(i)("Cost"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mDataSet.Tables("Camedetail").Rows(i)("Sumcost"))
                    Next
                End If
                ' MoveFirst returns focus to the first row, since the last added row holds focus
                ' after the loop.
                GridView.MoveFirst()
                myConn.Close()
            Else
                ' When Camehead has no match, the header fields and grid keep whatever they showed
                ' before, and only the reader and connection are closed.
                mySqldr.Close()
                myConn.Close()
            End If

        Catch ex As Exception
            ' A failure in any connect, query or fill step is shown with mErrorMsg prefixed to the
            ' exception text, and any fields already written before the failure stay on the form.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub GridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        ' While mChkLoop is False the handler returns at once, so Stcode changes made in that
        ' state start no lookup.
        If mChkLoop = False Then Exit Sub
        Dim mSeekStcode As String

        ' Only a change in the column whose Name is "Stcode" leads to a lookup; edits in every
        ' other column are ignored.
        If e.Column.Name = "Stcode" Then
            mSeekStcode = e.Value
            ' A "-" value is skipped, even with surrounding spaces. A null cell value still passes
            ' the check, because Trim of Nothing gives an empty string.
            If Trim(mSeekStcode) <> "-" Then ShowSeekStcode(mSeekStcode)
        End If

    End Sub

    Private Sub ShowSeekStcode(ByVal SeekCode As String)

    End Sub

    Private Sub RpStcode_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpStcode.ButtonClick

    End Sub

    Private Sub RpLocationmain_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpLocationmain.ButtonClick

    End Sub

    Private Sub RpStcount_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpStcount.ButtonClick

    End Sub

    Private Sub ShowStcode(ByVal SeekCode As String, ByVal mLocationCode As String, ByVal mSN As String, ByVal mLayer As String, ByVal mBox As String, ByVal mChannel As String)

    End Sub

End Class
