' Loads and edits a return document on the form: it proposes the next document number, loads a
' document's header fields and detail rows, fills person fields from a person code, and updates
' row values as grid cells change. Each loader builds a new connection and command in the shared
' myConn and myCmd fields for the provider chosen by myDatabasetype (0 OleDb, 1 SqlClient, 2
' MySQL), opens the connection, reads through mySqldr and closes it again. Text fields and seek
' dialogs lead into ShowReturntool or ShowPersoncode. The mChkLoop flag keeps the cell handler
' idle while ShowReturntool fills the grid.
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar

Partial Public Class Frm_returntool
    Inherits System.Windows.Forms.Form

    Private Function SeekParam() As String
        If myDatabasetype = 0 Then Return "?"
        Return "@SeekCode"
    End Function

    ''' <summary>
    ''' Proposes a new document number from the Docno table's first row: the Returntooldocref prefix
    ''' plus the result of myModule.RunDigit on the stored Returntooldocrun plus one. For example, a
    ''' stored run of 41 passes 42 to RunDigit.
    ''' </summary>
    Private Sub Rundoc()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim aChkCommand As String = ""

        Try

            ' The field may still point at an earlier connection, so it is closed before the
            ' connection string is replaced and the connection is reopened.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            aChkCommand = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = aChkCommand
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' If Docno has no rows, TxtDocno is left unchanged.
            If mySqldr.HasRows = True Then
                TxtDocno.Text = mySqldr.Item("Returntooldocref") & myModule.RunDigit(mySqldr.Item("Returntooldocrun") + 1)
            End If

            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            ' Errors are shown to the user rather than thrown, and the connection is closed so the
            ' next loader can reopen it.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Leaving a non-empty document number field loads that document, or leaves the form as it is
    ''' if no header row matches.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            ShowReturntool(TxtDocno.Text)
        Else
        End If
    End Sub
#Region "Seek"
    ''' <summary>
    ''' The seek dialog reports the chosen code through the shared myFormParameterStrA, which is
    ''' read only after ShowDialog returns. A blank or whitespace-only value means nothing was
    ''' picked.
    ''' </summary>
    Private Sub BtnSeekcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim aForm As New Frm_seekreturntool
        aForm.Location = New Point(129, 101)
        aForm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowReturntool(myFormParameterStrA)
        End If

    End Sub
    ''' <summary>
    ''' Loads one document by number: the header row fills the text fields and switches the title to
    ''' Edit mode, then the detail rows, ordered by Item, are bound to the grid.
    ''' </summary>
    Private Sub ShowReturntool(ByVal SeekCode As String)
        ' Cleared so GridView_CellValueChanged returns at once while fields and grid rows are
        ' filled, and set back to True in the Finally block.
        mChkLoop = False
        Dim aTable As DataSet
        Dim aChkCommand As String
        If SeekCode.Length = 0 Then
            Exit Sub
        Else
            Select Case myDatabasetype
                Case 0
                    myConn = New OleDb.OleDbConnection
                    myCmd = New OleDb.OleDbCommand
                Case 1
                    myConn = New SqlClient.SqlConnection
                    myCmd = New SqlClient.SqlCommand
                Case 2
                    myConn = New MySqlConnection
                    myCmd = New MySqlCommand
            End Select
        End If

        aChkCommand = ""
        Try

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            aChkCommand = "Select * From Returntoolhead Where Docno=" & SeekParam()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = aChkCommand
                .Connection = myConn
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr.Item("Docno")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtTimes.Text = mySqldr.Item("Times")
                TxtRefdoc.Text = mySqldr.Item("Refdoc")
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersontitle.Text = mySqldr.Item("Persontitle")
                TxtPersonname.Text = mySqldr.Item("Personname")
                TxtTotalcost.Value = mySqldr.Item("Totalcost")
                TxtComments.Text = mySqldr.Item("Comments")
                ' The reader is closed before the detail query because that query runs on the same
                ' open connection.
                mySqldr.Close()

                aChkCommand = "Select * From Returntooldetail Where Docno=" & SeekParam() & " Order By Item"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(aChkCommand, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(aChkCommand, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(aChkCommand, myConn)
                End Select
                ' The detail command gets its own parameter, since it is a new command object
                ' separate from myCmd.
                myAdapter.SelectCommand.Parameters.AddWithValue("@SeekCode", SeekCode)

                aTable = New DataSet
                ' Filling under the name "Returntooldetail" lets the next line pick that table out
                ' of the DataSet for binding.
                myAdapter.Fill(aTable, "Returntooldetail")
                GridControl.DataSource = aTable.Tables("Returntooldetail")

            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Leaving a non-empty person code field looks that person up and fills the title and name
    ''' fields.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If TxtPersoncode.Text.Length > 0 Then
            ShowPersoncode(TxtPersoncode.Text)
        Else
        End If
    End Sub

#Region "Seek"
    Private Sub BtnSeekPr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekPr.Click
        Dim aForm As New Frm_seekpersoncode
        aForm.Location = New Point(129, 101)
        aForm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPersoncode(myFormParameterStrA)
        End If

    End Sub
    ''' <summary>
    ''' Looks up a person by code and copies the code, title and name into the form. If no row
    ''' matches, the fields keep their current values.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim aTable As DataSet
        Dim aChkCommand As String
        If SeekCode.Length = 0 Then
            Exit Sub
        Else
            Select Case myDatabasetype
                Case 0
                    myConn = New OleDb.OleDbConnection
                    myCmd = New OleDb.OleDbCommand
                Case 1
                    myConn = New SqlClient.SqlConnection
                    myCmd = New SqlClient.SqlCommand
                Case 2
                    myConn = New MySqlConnection
                    myCmd = New MySqlCommand
            End Select
        End If

        aChkCommand = ""

        Try

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            aChkCommand = "Select * From Personcode Where Personcode=" & SeekParam()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = aChkCommand
                .Connection = myConn
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersontitle.Text = mySqldr.Item("Persontitle")
                TxtPersonname.Text = mySqldr.Item("Personname")
                mySqldr.Close()

            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Reacts to edits in the detail grid by column. Toolcode, Locationmain and SN start lookups;
    ''' Quan and Cost update row values and then call CalTempall and CalcalateCost in that order.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        If mChkLoop = False Then Exit Sub
        Dim aItemcode As String
        Dim aLocationcode As String
        Dim aSNcode As String
        Dim aQty As Decimal
        Dim aToolcut As Decimal
        Dim aAddquan As Decimal
        If e.Column.Name = "Toolcode" Then
            ' A null or DBNull cell becomes an empty string, and a "-" entry skips the tool
            ' lookup.
            aItemcode = If(e.Value Is Nothing OrElse IsDBNull(e.Value), "", CStr(e.Value))
            If Trim(aItemcode) = "-" Then
            Else
                Call ShowSeekToolcode(aItemcode)
            End If
        End If
        If e.Column.Name = "Locationmain" Then
            aLocationcode = e.Value
            Call ShowLocationfirst(aLocationcode)
        End If
        If e.Column.Name = "SN" Then
            aSNcode = e.Value
            Call ShowToolSN(aSNcode)
        End If
        If e.Column.Name = "Quan" Then
            ' A row whose Toolsntype is "Y" may hold only one unit. Any larger quantity is reset
            ' to 1, costs are recalculated and the handler exits before Addquan is computed.
            If GridView.GetFocusedRowCellValue("Toolsntype") = "Y" Then
                If CDec(GridView.GetFocusedRowCellValue("Quan")) > 1 Then
                    MessageBox.Show(mChkSNCount, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                    Call CalcalateCost()
                    KeyPreview = False
                    Exit Sub
                End If
            End If
            aToolcut = GridView.GetFocusedRowCellValue("Toolcut")
            aQty = GridView.GetFocusedRowCellValue("Quan")
            ' Addquan is the quantity times the row's Toolcut, so a quantity of 3 with a Toolcut
            ' of 12 gives 36.
            aAddquan = aQty * aToolcut
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), aAddquan)
            Call CalTempall()
            Call CalcalateCost()
        End If

        ' Editing Cost leaves Addquan as it is and only reruns the two calculations.
        If e.Column.Name = "Cost" Then
            Call CalTempall()
            Call CalcalateCost()
        End If

    End Sub

End Class
