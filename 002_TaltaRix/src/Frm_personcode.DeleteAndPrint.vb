' Handles deleting, printing, report design and code numbering for a person record and its phone
' rows, plus the picture, phone grid and address-copy controls of the form. Each database routine
' first picks a provider from myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL) and assigns the
' shared fields myConn and myCmd, so only one operation can use them at a time. PersoncodeParam
' gives the matching placeholder, and every query filters on the code typed in TxtPersoncode.
' Toolbar buttons and grid function keys both lead into DeleteData and PrintData.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports MySql.Data.MySqlClient

Partial Public Class Frm_personcode
    Inherits System.Windows.Forms.Form

    'Delete Event
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    'Delete Data
    Private Sub DeleteData()
        ' Without delete permission the routine stops silently, before any message or connection.
        If mCandelete = "N" Then Exit Sub
        'Check Primary Key
        If TxtPersoncode.Text.Length = 0 Then
            ' An empty code shows a warning, and no database work is done.
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        'Verify Data Before Delete
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        'Connect Database
        Select Case myDatabasetype
            ' The provider is chosen before the Try, so an unmatched myDatabasetype leaves the
            ' shared fields as they were.
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSqlstring As String = ""
        Try
            ' Exits inside this Try still run the Finally block, so the title returns to Add mode
            ' on every path from here on, including the not-found case.
            Cursor.Current = Cursors.WaitCursor
            'Connect String
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The existence check and both deletes share this ReadCommitted transaction, so the
            ' two tables are committed or rolled back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'Check Case Delete
            mSqlstring = "Select * From Personcode Where Personcode=" & PersoncodeParam()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstring
                ' The parameter is added once to myCmd and stays in its collection. The two Delete
                ' statements below reuse the same command object, so they bind this same value
                ' without adding it again.
                .Parameters.AddWithValue(PersoncodeParam(), TxtPersoncode.Text)
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' When the code has no Personcode row, the user is told and nothing is deleted.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If
            'Begin Delete Case
            mSqlstring = "Delete From  Personcode "
            mSqlstring = mSqlstring & "Where Personcode=" & PersoncodeParam()
            ' The person row is deleted before its Personphone rows. The order is safe because
            ' nothing is committed until both statements succeed.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstring
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            mSqlstring = "Delete From  Personphone "
            mSqlstring = mSqlstring & "Where Personcode=" & PersoncodeParam()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstring
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' The form is cleared only after a successful commit, so after a failure the data
            ' stays on screen.
            myTr.Commit()
            myConn.Close()
            ClearText()
            mChkrundoc = "N"
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback has its own Try, so a failure while rolling back cannot hide the error
            ' already shown.
            Try
                myTr.Rollback()
            Catch ex2 As Exception

            End Try
        Finally
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
    'Parameter Placeholder
    Private Function PersoncodeParam() As String
        ' OleDb binds parameters by position with "?", while SqlClient and MySQL bind by the name
        ' "@Personcode". Each query here has exactly one placeholder, so the order of positions
        ' and the names always agree.
        If myDatabasetype = 0 Then Return "?"
        Return "@Personcode"
    End Function
    'Print Event
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    'Design Event
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    'Print data
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' "P" asks for print permission and shows the report. Any other value asks for design
        ' permission and opens the designer.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim myRep As New StiReport
        Dim mRepPath As String = myReportPath & "\Rep_personcode.mrt"
        Dim mSqlstring As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            'Connect String
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The Order By has no effect on the result order, since the filter matches a single
            ' code.
            mSqlstring = "Select * From Personcode Where Personcode = " & PersoncodeParam() & " "
            mSqlstring = mSqlstring & "Order By Personcode"
            'Dataset Main
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSqlstring, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSqlstring, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSqlstring, myConn)
            End Select
            ' OleDb ignores the name "?" and uses the parameter's position. The other providers
            ' match "@Personcode" by name.
            myAdapter.SelectCommand.Parameters.AddWithValue(PersoncodeParam(), TxtPersoncode.Text)
            Dim myds As New DataSet
            myAdapter.Fill(myds, "Personcode")
            mSqlstring = "Select * From Personphone Where Personcode = " & PersoncodeParam() & " "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSqlstring, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSqlstring, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSqlstring, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue(PersoncodeParam(), TxtPersoncode.Text)
            ' Both tables fill the same DataSet under the names Personcode and Personphone, which
            ' RegData then hands to the report.
            myAdapter.Fill(myds, "Personphone")

            'Check Show Report
            If mChkprintdata = "P" Then
                ' Only printing requires a matching person. Design mode goes on with empty tables
                ' so the layout can still be edited.
                If myds.Tables("Personcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            'Call Report
            myRep.ScriptLanguage = StiReportLanguageType.VB
            myRep.Load(mRepPath)
            myRep.Compile()
            ' The company and user names are assigned after Compile, through the report's indexer.
            myRep("Companyname") = myCompanyName
            myRep("Printname") = myUserName
            myRep.RegData(myds)
            If mChkprintdata = "P" Then
                myRep.Show()
            Else
                myRep.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    'Attach File
    Private Sub BtnAddPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddPicture.Click
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        OpenFileDialog.ShowDialog()
        mPathfile = OpenFileDialog.FileName
        If mPathfile.Length > 0 Then
            ' The old image is disposed only after the new file has loaded. If FromFile throws,
            ' the picture box keeps its current image.
            Dim mOldImage As Image = Picture.Image
            Picture.Image = Image.FromFile(mPathfile)
            If mOldImage IsNot Nothing Then mOldImage.Dispose()
        End If
    End Sub
    'Run doc
    Private Sub BtnRundoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRundoc.Click
        ' The title is reset to Add mode and mChkrundoc is set to "Y" before a new code is
        ' generated.
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub
    Private Sub Rundoc()
        ' When myRunDoc is "N", no code is generated and TxtPersoncode keeps its text.
        If myRunDoc = "N" Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSqlstring As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'Search Max Key
            mSqlstring = "Select * From Docno"
            ' Only the first Docno row is read.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstring
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The new code joins the trimmed branch code, the Personcoderef prefix and
                ' RunDigit of the next run number. For example, a stored Personcoderun of 41
                ' passes 42 to RunDigit. The Docno row itself is not updated here.
                TxtPersoncode.Text = Trim(myCompanyBranchcode) & Trim(mySqldr.Item("Personcoderef")) & RunDigit(mySqldr.Item("Personcoderun") + 1)
            End If
            mySqldr.Read()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub


    'Language Key Down
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        ' Each key is tested on its own: F2 save, F3 delete, F4 clear, F5 print, F6 design, F9
        ' close, F12 switch mode.
        If (e.KeyCode = Keys.F2) Then
            SaveData()
        End If
        If (e.KeyCode = Keys.F3) Then
            DeleteData()
        End If
        If (e.KeyCode = Keys.F4) Then
            ClearText()
        End If
        If (e.KeyCode = Keys.F5) Then
            PrintData("P")
        End If
        If (e.KeyCode = Keys.F6) Then
            PrintData("D")
        End If
        If (e.KeyCode = Keys.F9) Then
            Me.Close()
        End If
        If (e.KeyCode = Keys.F12) Then
            Me.Text = SwitchMode(Me.Text)
        End If
        If (e.Control And (e.KeyCode = Keys.L)) Then

            ' Ctrl+L opens the language form for this form's name, unless myVersion is "SS".
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myFrm As New Frm_language
                myFrm.Location = New Point(129, 101)
                myFrm.ShowDialog()
            End If
        End If
    End Sub
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' While the grid has focus, KeyPreview is off, so the form does not see keys before the
        ' grid. The grid's own KeyDown handles the function keys during that time.
        Me.KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        ' When focus leaves the grid, KeyPreview is turned back on, so the form sees key presses
        ' first again.
        Me.KeyPreview = True
    End Sub
    'Add Item
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        ' mChkLoop is False only while rows are being added, and it is set back to True
        ' afterwards.
        mChkLoop = False
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Personphonetype"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Personphoneno"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Perphoneext"), "")
        ' The second AddNewRow ends editing of the first new row. Deleting the focused row then
        ' removes the second one, which leaves a single empty phone row in the grid.
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub
    'Remove Item
    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        mChkLoop = False
        ' The row count check stops a delete from being tried on an empty grid.
        If GridView.RowCount > 0 Then
            GridView.DeleteRow(GridView.FocusedRowHandle)
        End If
        mChkLoop = True
    End Sub

    'Copy
    Private Sub BtnCopy_Click(sender As System.Object, e As System.EventArgs) Handles BtnCopy.Click
        ' Both law address lines are overwritten with the address lines, even when the address
        ' lines are empty.
        TxtPersonlawaddr1.Text = TxtPersonaddr1.Text
        TxtPersonlawaddr2.Text = TxtPersonaddr2.Text
    End Sub
End Class
