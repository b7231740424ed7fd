' Handles the keyboard shortcuts, toolbar and button events of an entry form with two grids, and
' prepares a blank document. ClearText resets the header fields to the current date, time and
' user, then SetTemp opens a connection for the configured database type, binds empty RCdetail and
' Jobdetail tables to the two grids, and seeds the first grid with nine blank rows. The shared
' flag mChkLoop is False while the code writes cells itself, so GridView_CellValueChanged reacts
' only to user edits of JobNo by calling ShowJob. The document number comes from Rundoc, which
' reads a prefix and a running counter from the Docno table, or from ShowRC after the number box
' loses focus or a document is picked in the seek dialog.
Partial Public Class Frm_RC
    Inherits System.Windows.Forms.Form


#Region " Private  Sub "

    ''' <summary>
    ''' Enter and Down move focus forward by sending a Tab keystroke, and Up moves it back with
    ''' Shift+Tab. The function keys map to save, delete, clear, print ("P") and ("D"), close, and
    ''' mode switch. These keys reach this handler only while KeyPreview is True, and the grid focus
    ''' handlers below switch it off.
    ''' </summary>
    Private Sub Frm_RC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' The mode is kept in the form caption: SwitchMode receives the current caption and
            ' its result becomes the new one.
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If Not myVersion = "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New System.Drawing.Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so the carriage-return character is marked
    ''' handled and the focused control does not also receive it as input.
    ''' </summary>
    Private Sub Frm_RC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form for a new document. mChkLoop stays False through the whole reset so the
    ''' blank rows written by SetTemp do not start job lookups, and it is set back to True only at
    ''' the end.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        TxtDays.DateTime = Date.Now
        TxtTimes.Text = Timenow()
        TxtPersoncode.Text = myUserCode
        TxtPersonname.Text = myUserName
        Call SetTemp()
        ' "N" marks the number as typed by hand; BtnAutorun_Click sets "Y" when the number is
        ' generated.
        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Selecting rows whose Docno is the literal 'Blank' fills each DataTable with the table's
    ''' columns, so both grids get their full column set for a new entry.
    ''' </summary>
    Private Sub SetTemp()
        Dim mySelect As String
        Dim dt As DataSet
        Dim i As Integer

        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; the same three-way choice is repeated for
        ' each adapter. Any other value leaves the previous myConn object in place.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mySelect = "Select * From RCdetail Where Docno='Blank'"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySelect, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySelect, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySelect, myConn)
            End Select

            dt = New DataSet
            ' The table is named "RCdetail" so the next line can fetch it by that name from the
            ' DataSet.
            myAdapter.Fill(dt, "RCdetail")
            GridControl.DataSource = dt.Tables("RCdetail")

            ' Each AddNewRow focuses the new row, so SetFocusedRowCellValue writes into that row,
            ' and every listed column starts as "" instead of DBNull.
            For i = 1 To 9
                With Me.GridView
                    .AddNewRow()
                    '---Set Row[Empty]---
                    .SetFocusedRowCellValue(.Columns("Machinelocationcode"), "")
                    .SetFocusedRowCellValue(.Columns("JobNo"), "")
                    .SetFocusedRowCellValue(.Columns("Arcode"), "")
                    .SetFocusedRowCellValue(.Columns("Arname"), "")
                    .SetFocusedRowCellValue(.Columns("Artel"), "")
                    .SetFocusedRowCellValue(.Columns("Arfax"), "")
                    .SetFocusedRowCellValue(.Columns("Armobile"), "")
                    .SetFocusedRowCellValue(.Columns("Aremail"), "")
                    .SetFocusedRowCellValue(.Columns("Pdcode"), "")
                    .SetFocusedRowCellValue(.Columns("Brandcode"), "")
                    .SetFocusedRowCellValue(.Columns("Pdclass"), "")
                    .SetFocusedRowCellValue(.Columns("Machineno"), "")
                    .SetFocusedRowCellValue(.Columns("Currstatus"), "")
                    .SetFocusedRowCellValue(.Columns("Comments"), "")
                End With
            Next
            ' Puts focus back on the first row so entry starts at the top.
            Me.GridView.MoveFirst()

            mySelect = "Select * From Jobdetail Where Docno='Blank'"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySelect, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySelect, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySelect, myConn)
            End Select

            dt = New DataSet
            myAdapter.Fill(dt, "Jobdetail")
            GridControlDes.DataSource = dt.Tables("Jobdetail")

            ' The connection is closed once both tables are filled; the bound DataTables keep
            ' their data without it.
            myConn.Close()

        Catch ex As Exception
            ' Any failure shows mErrorMsg followed by the exception text and closes the
            ' connection, so a grid can be left unbound or only partly loaded.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Job lookups happen only while mChkLoop is True. A JobNo that trims to "-" counts as no job,
    ''' so " - " skips ShowJob.
    ''' </summary>
    Private Sub GridView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        If Not mChkLoop = True Then Exit Sub

        If e.Column.Name = "JobNo" Then
            Dim mJd As String = CStr(e.Value)
            If Not Trim(mJd) = "-" Then
                ShowJob(mJd)
            End If
        End If

    End Sub

    ''' <summary>
    ''' While either grid has focus, KeyPreview is False, so Enter, the arrow keys and the function
    ''' keys go to the grid editor instead of the form shortcuts; LostFocus turns it back on.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(sender As Object, e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub

    Private Sub GridViewDes_GotFocus(sender As Object, e As System.EventArgs) Handles GridViewDes.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewDes_LostFocus(sender As Object, e As System.EventArgs) Handles GridViewDes.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Lookups are suppressed while rows are written. RowCount is read once, when the loop starts,
    ''' and on each pass the code blanks the focused row's cells, then adds a row and deletes it.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        mChkLoop = False

        Me.GridView.AddNewRow()
        Dim i As Integer
        For i = 1 To Me.GridView.RowCount

            With Me.GridView
                .SetFocusedRowCellValue(.Columns("Machinelocationcode"), "")
                .SetFocusedRowCellValue(.Columns("JobNo"), "")
                .SetFocusedRowCellValue(.Columns("Arcode"), "")
                .SetFocusedRowCellValue(.Columns("Arname"), "")
                .SetFocusedRowCellValue(.Columns("Artel"), "")
                .SetFocusedRowCellValue(.Columns("Arfax"), "")
                .SetFocusedRowCellValue(.Columns("Armobile"), "")
                .SetFocusedRowCellValue(.Columns("Aremail"), "")
                .SetFocusedRowCellValue(.Columns("Pdcode"), "")
                .SetFocusedRowCellValue(.Columns("Brandcode"), "")
                .SetFocusedRowCellValue(.Columns("Pdclass"), "")
                .SetFocusedRowCellValue(.Columns("Machineno"), "")
                .SetFocusedRowCellValue(.Columns("Currstatus"), "")
                .SetFocusedRowCellValue(.Columns("Comments"), "")
                .AddNewRow()
                .DeleteRow(.FocusedRowHandle)
            End With
        Next
        mChkLoop = True

    End Sub

    ''' <summary>
    ''' Acts only on the focused row of the first grid; the job grid is not touched.
    ''' </summary>
    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        With Me.GridView
            .DeleteRow(.FocusedRowHandle)
        End With

    End Sub

    ''' <summary>
    ''' Switches to Add mode and marks the number as generated before Rundoc fills it in.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Call Rundoc()
    End Sub

    ''' <summary>
    ''' Builds the next number from the first Docno row as RCdocref followed by RunDigit(RCdocrun +
    ''' 1). For example, prefix "RC" with counter 41 gives "RC" &amp; RunDigit(42). The counter is
    ''' not written back here. When myRunDoc is "N", the connection and command are created but
    ''' TxtDocno is left unchanged.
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
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        If myRunDoc = "N" Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim mySelect As String
            mySelect = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySelect
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Only the first row of the Docno table is read.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtDocno.Text = mySqldr.Item("RCdocref") & RunDigit(mySqldr.Item("RCdocrun") + 1)
                myConn.Close()
            End If

            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' An empty box skips the load; any other text is passed to ShowRC to load that document.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If Not TxtDocno.Text.Length > 0 Then Exit Sub
        Call ShowRC(TxtDocno.Text)

    End Sub

    ''' <summary>
    ''' The seek dialog hands the chosen number back through the shared myFormParameterStrA, and
    ''' ShowRC is called with whatever that variable holds after the dialog closes.
    ''' </summary>
    Private Sub BtnSeekdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekdoc.Click
        Dim frm As New Frm_seekRC
        frm.Location = New System.Drawing.Point(129, 101)
        frm.ShowDialog(Me)
        Call ShowRC(myFormParameterStrA)
    End Sub


#End Region

  
End Class
