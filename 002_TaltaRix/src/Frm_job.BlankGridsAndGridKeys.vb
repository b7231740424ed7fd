' Resets the job form's five grids to blank templates and turns function keys into form commands
' while a grid has focus. SetTemp picks a connection class from myDatabasetype and reads each job
' table's columns with a query on Docno 'Blank'. It binds each result to its grid and appends a
' fixed number of default rows. The shared myConn and myAdapter fields are reused for every table
' in turn, and mChkLoop stays False for the whole fill. The GotFocus and LostFocus handlers turn
' the form's KeyPreview off and on, so that while GridView or GridViewPerson has focus, their own
' KeyDown handlers map F2 to F12 to save, delete, clear, print, close and switch mode.
Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

#Region "Function/Sub"

    ''' <summary>
    ''' Rebuilds the detail, person, status, substatus and document-link grids in that order, giving
    ''' 10, 17, 14, 7 and 24 starting rows. Any error stops the remaining grids from being filled
    ''' and shows a warning instead.
    ''' </summary>
    Private Sub SetTemp()
        ' Holds False while rows are added in code; the Finally block sets it back to True even if
        ' the fill fails.
        mChkLoop = False
        Dim myDataset As DataSet
        Dim i As Integer

        ' 0 means OleDb, 1 SQL Server and 2 MySQL; any other value creates no new connection and
        ' reuses whatever myConn already holds.
        Select Case myDatabasetype 'Call Connection Dababase Type
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mSql As String = ""

        Try

            With myConn
                ' A connection string cannot be changed while the connection is open, so an open
                ' connection left by earlier code is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Only rows whose Docno is literally 'Blank' come back, so this gives the table's
            ' column layout plus any such rows, not a real job's detail lines.
            mSql = "Select * From Jobdetail Where Docno='Blank'" 'Clear Jobdetail
            Select Case myDatabasetype 'Call Connection Dababase Type
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            myDataset = New DataSet
            ' The table name given here is the key used on the next line to fetch the table from
            ' the DataSet.
            myAdapter.Fill(myDataset, "Jobdetail")

            GridControl.DataSource = myDataset.Tables("Jobdetail")
            ' Closing here does not break the later Fill calls: a data adapter opens a closed
            ' connection itself and closes it again afterwards.
            myConn.Close()

            ' Each pass gives one numbered line, so Item runs from "1" to "10" as text, not as a
            ' number.
            For i = 1 To 10
                With GridView
                    ' AddNewRow leaves the new row focused, which is why every
                    ' SetFocusedRowCellValue call that follows writes into that row.
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Item"), CStr(i))
                    .SetFocusedRowCellValue(.Columns("Stcode"), "")
                    .SetFocusedRowCellValue(.Columns("Stdes"), "")
                    ' Count and cut columns start at integer 0, money and quantity columns at 0.0,
                    ' and text columns at an empty string, so no new cell is left null.
                    .SetFocusedRowCellValue(.Columns("Stitem"), 0)
                    .SetFocusedRowCellValue(.Columns("Stcount"), "")
                    .SetFocusedRowCellValue(.Columns("Locationmain"), "")
                    .SetFocusedRowCellValue(.Columns("Stcut"), 0)
                    .SetFocusedRowCellValue(.Columns("Layer"), "")
                    .SetFocusedRowCellValue(.Columns("Box"), "")
                    .SetFocusedRowCellValue(.Columns("Channel"), "")
                    .SetFocusedRowCellValue(.Columns("Cuttype"), "")
                    .SetFocusedRowCellValue(.Columns("Costtype"), "")
                    .SetFocusedRowCellValue(.Columns("Stset"), "")
                    .SetFocusedRowCellValue(.Columns("SNtype"), "")
                    .SetFocusedRowCellValue(.Columns("SN"), "")
                    .SetFocusedRowCellValue(.Columns("Quan"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Price"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Cutquan"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Cost"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Sumcost"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Sumprice"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Reduceitempercent"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Reduceitem"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Amount"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Sttype"), "")
                    .SetFocusedRowCellValue(.Columns("Docref"), "")
                    .SetFocusedRowCellValue(.Columns("Docrefno"), "")
                    .SetFocusedRowCellValue(.Columns("Repairposition"), "")
                End With
            Next
            ' Puts focus back on the first row, since the loop leaves it on the last row added.
            GridView.MoveFirst()

            mSql = "Select * From Jobperson Where Docno='Blank'" 'Clear Jobperson
            Select Case myDatabasetype 'Call Connection Dababase Type
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            myDataset = New DataSet
            myAdapter.Fill(myDataset, "Jobperson")

            GridControlPerson.DataSource = myDataset.Tables("Jobperson")
            myConn.Close()

            ' The person rows carry no sequence number, only empty codes and zero labor and
            ' commission.
            For i = 1 To 17
                With GridViewPerson
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Personcode"), "")
                    .SetFocusedRowCellValue(.Columns("Personname"), "")
                    .SetFocusedRowCellValue(.Columns("Labor"), 0)
                    .SetFocusedRowCellValue(.Columns("Commition"), 0)
                End With
            Next
            GridViewPerson.MoveFirst()

            mSql = "Select * From Jobstatus Where Docno='Blank'" 'Clear Jobstatus
            Select Case myDatabasetype 'Call Connection Dababase Type
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            myDataset = New DataSet
            myAdapter.Fill(myDataset, "Jobstatus")

            GridControlStatus.DataSource = myDataset.Tables("Jobstatus")
            myConn.Close()

            For i = 1 To 14
                With GridViewStatus
                    .AddNewRow()
                    ' All 14 rows get the same current date and TimenowPlus value, because both
                    ' are read again on each pass within one quick loop.
                    .SetFocusedRowCellValue(.Columns("Jobday"), Now())
                    .SetFocusedRowCellValue(.Columns("Jobtime"), TimenowPlus)
                    .SetFocusedRowCellValue(.Columns("Jobstatus"), "")
                    .SetFocusedRowCellValue(.Columns("Jobdescript"), "")
                    .SetFocusedRowCellValue(.Columns("Reftype"), "")
                    .SetFocusedRowCellValue(.Columns("Refdoc"), "")
                    .SetFocusedRowCellValue(.Columns("Jobpersoncode"), "")
                    .SetFocusedRowCellValue(.Columns("Jobpersonname"), "")
                    .SetFocusedRowCellValue(.Columns("Machinelocationcode"), "")
                    .SetFocusedRowCellValue(.Columns("Machinelocationdes"), "")
                End With
            Next
            GridViewStatus.MoveFirst()

            mSql = "Select * From Jobsubstatuscode Where Docno='Blank'" 'Clear Jobsubstatuscode
            Select Case myDatabasetype 'Call Connection Dababase Type
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            myDataset = New DataSet
            myAdapter.Fill(myDataset, "Jobsubstatuscode")

            GridControlSubstatus.DataSource = myDataset.Tables("Jobsubstatuscode")
            myConn.Close()

            ' Docno is set to an empty string here, unlike in the other grids, because this
            ' table's Docno column is edited directly in the grid.
            For i = 1 To 7
                With GridViewSubstatus
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Docno"), "")
                    .SetFocusedRowCellValue(.Columns("Substatusday"), Now())
                    .SetFocusedRowCellValue(.Columns("Substatustime"), TimenowPlus)
                    .SetFocusedRowCellValue(.Columns("Substatuscode"), "")
                    .SetFocusedRowCellValue(.Columns("Substatusdes"), "")
                End With
            Next
            GridViewSubstatus.MoveFirst()

            mSql = "Select * From Jobdoclink Where Docno='Blank'" 'Clear Jobdoclink
            Select Case myDatabasetype 'Call Connection Dababase Type
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            myDataset = New DataSet
            myAdapter.Fill(myDataset, "Jobdoclink")

            GridControlDoclink.DataSource = myDataset.Tables("Jobdoclink")
            myConn.Close()

            ' Link rows are numbered "1" to "24" as text in Joblinkitem, in the same way as the
            ' detail grid's Item column.
            For i = 1 To 24
                With GridViewDoclink
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Joblinkitem"), CStr(i))
                    .SetFocusedRowCellValue(.Columns("Joblinkdes"), "")
                    .SetFocusedRowCellValue(.Columns("Joblinkfilepath"), "")
                End With
            Next
            GridViewDoclink.MoveFirst()

            ' This close and the one in Finally are both harmless when the connection is already
            ' closed, because closing a closed connection does nothing.
            myConn.Close()
        Catch ex As Exception
            ' mErrorMsg is put in front of the exception text; rows already added to earlier grids
            ' stay in place.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on success and on failure, so mChkLoop never stays False after this method
            ' returns.
            mChkLoop = True
            myConn.Close() 'Close Database
        End Try
    End Sub

#End Region

#Region "Event Handles"

    ''' <summary>
    ''' With KeyPreview off, keys go to the grid first, so GridView_KeyDown handles the function
    ''' keys instead of the form.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        ' Turns form-level key handling back on once the grid no longer has focus.
        KeyPreview = True
    End Sub

    Private Sub GridViewPerson_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPerson.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewPerson_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPerson.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Each key is tested on its own, but a KeyDown event carries a single KeyCode, so at most one
    ''' command runs per press; F5 and F6 pass "P" or "S" to PrintData.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("S")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            ' The title is replaced by whatever SwitchMode returns for the current title, so
            ' pressing F12 twice feeds its own result back in.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same key map as GridView_KeyDown, so the person grid gives the same shortcuts while
    ''' KeyPreview is off.
    ''' </summary>
    Private Sub GridViewPerson_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewPerson.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("S")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' The status grid also turns KeyPreview off while it has focus, so that keys go to the grid
    ''' before the form.
    ''' </summary>
    Private Sub GridViewStatus_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewStatus.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewStatus_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewStatus.LostFocus
        KeyPreview = True
    End Sub

#End Region

End Class
