' Deletes, prints and designs a calling document, and handles its person lookup, grid shortcuts
' and machine location picker. Every database routine picks its provider from myDatabasetype (0
' OleDb, 1 SqlClient, 2 MySQL) and assigns the form-level myConn and myCmd fields, which other
' methods of the class also assign. The connection is closed before each reopen. Values chosen in
' seek dialogs come back through myFormParameterStrA. DeleteData runs its statements in one
' transaction in a fixed order: check header, delete job status, ReUpdateJob, delete header,
' delete detail.
Imports System.IO.File
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Partial Public Class Frm_calling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs delete permission, a document number and a Yes to the confirmation. It then checks
    ''' inside a ReadCommitted transaction that the header row exists before anything is deleted.
    ''' </summary>
    Private Sub DeleteData()
        Dim mSql As String
        Dim Rs As OleDbDataReader
        Dim Tr As OleDbTransaction
        Dim Rs1 As SqlDataReader
        Dim Tr1 As SqlTransaction
        Dim Rs2 As MySqlDataReader
        Dim Tr2 As MySqlTransaction

        If mCandelete = "N" Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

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

        mSql = ""
        ' OleDb binds "?" placeholders by position and ignores the parameter name. So the single
        ' "@Docno" parameter added below serves every provider, because each statement has exactly
        ' one placeholder.
        Dim mParam As String = If(myDatabasetype = 0, "?", "@Docno")
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' ConnectionString can only be changed on a closed connection, and the shared
                ' connection field may still be open from an earlier call.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command below sets its Transaction to myTr. SqlClient and MySQL reject a
            ' command on a connection with a pending transaction unless the command is enlisted in
            ' it.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSql = "Select * From Callinghead Where Docno=" & mParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports whether the result set has any row at all, so it decides existence
            ' whatever Read returned.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The reader has to be closed before the next command runs on the same connection.
            mySqldr.Close()

            ' Job status rows point at this document through Refdoc rather than Docno.
            mSql = "Delete From Jobstatus "
            mSql = mSql & "Where Refdoc =" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Runs after the Jobstatus rows are gone, while the Callinghead row still exists, and
            ' before commit.
            ReUpdateJob()

            mSql = "Delete From  Callinghead "
            mSql = mSql & "Where Docno=" & mParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            mSql = "Delete From Callingdetail "
            mSql = mSql & "Where Docno=" & mParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' Reached only if all three deletes succeed; any exception jumps to Catch instead,
            ' which rolls back.
            myTr.Commit()
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The Rollback can itself throw, for example if the connection dropped, and the error
            ' has already been shown, so a second failure is swallowed.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every exit from the Try, including the early Exit Sub when the document is
            ' missing.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down move to the next cell with Tab, and Up moves back with Shift+Tab. Down and Up
    ''' are marked handled so the grid does not also change rows. The function keys repeat the
    ''' toolbar: F2 save, F3 delete, F4 clear, F5 preview, F6 design, F9 close, F12 caption mode.
    ''' Ctrl+L passes the form name to Frm_language through myFormParameterStrA, unless myVersion is
    ''' "SS".
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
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
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim mNewForm As New Frm_language
                mNewForm.Location = New System.Drawing.Point(129, 101)
                mNewForm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub


    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" previews the report and any other value opens the designer, each with its own permission
    ''' flag. Header and detail rows for TxtDocno are loaded into one DataSet as the tables
    ''' Callinghead and Callingdetail.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mSql As String
        Dim myDs As DataSet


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

        Dim ReportName As String
        Dim myRpt As StiReport
        myRpt = New StiReport
        Dim mParam As String = If(myDatabasetype = 0, "?", "@Docno")

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Callinghead Where Docno=" & mParam & " "

            ' Each query gets a new adapter and command for the current provider, and both fill
            ' the same DataSet under different table names.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myDs = New DataSet
            myAdapter.Fill(myDs, "Callinghead")

            mSql = "Select * From Callingdetail Where Docno=" & mParam & "  "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myAdapter.Fill(myDs, "Callingdetail")

            ' Only preview stops on a missing header. Design goes on with empty tables, so the
            ' layout can be edited without a real document.
            If mChkprintdata = "P" Then
                If myDs.Tables("Callinghead").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The layout file is read from myReportPath on every call, so changes saved in the
            ' designer are used by the next preview.
            ReportName = myReportPath & "\" & "Rep_calling.mrt"

            myRpt.ScriptLanguage = StiReportLanguageType.VB
            myRpt.Load(ReportName)
            ' Compiling comes before the assignments below, because the indexer sets the variables
            ' of the compiled report.
            myRpt.Compile()

            myRpt("Companyname") = myCompanyName
            myRpt("Printname") = myUserName
            myRpt("Companyaddr1") = myCompanyAddr1
            myRpt("Companyaddr2") = myCompanyAddr2
            myRpt("CompanyTel") = myCompanyTel
            myRpt("CompanyFax") = myCompanyFax


            ' Registers both DataSet tables as the report's data sources under their table names.
            myRpt.RegData(myDs)

            If mChkprintdata = "P" Then
                myRpt.Show()
            Else
                myRpt.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' An empty code skips the lookup, so leaving the field blank keeps whatever person name is
    ''' shown.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If TxtPersoncode.Text = "" Then Exit Sub
        ShowPersoncode(TxtPersoncode.Text)
    End Sub
    ''' <summary>
    ''' The seek form returns its choice in myFormParameterStrA, and ShowPersoncode exits at once if
    ''' that value is empty.
    ''' </summary>
    Private Sub BtnSeekPersoncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPersoncode.Click
        Dim frmSeek As New Frm_seekpersoncode
        frmSeek.Location = New System.Drawing.Point(129, 101)
        frmSeek.ShowDialog(Me)
        ShowPersoncode(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' On a match, overwrites both the code and the name boxes with the stored values. With no
    ''' match, both boxes keep their current text, so a stale name can remain next to an unknown
    ''' code.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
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

        Dim mSql As String = ""
        Try
            ' This check runs after the provider objects are created but before any connection is
            ' opened.
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Personcode Where Personcode=" & If(myDatabasetype = 0, "?", "@Personcode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")
                mySqldr.Close()
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the chosen location code into the focused row's Machinelocationcode cell. An empty
    ''' result from the dialog leaves the cell unchanged.
    ''' </summary>
    Private Sub RpMachine_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpMachine.ButtonClick
        Dim frmSeek As New Frm_seekmachinelocationcode
        frmSeek.Location = New System.Drawing.Point(129, 101)
        frmSeek.ShowDialog(Me)
        If myFormParameterStrA = "" Then Exit Sub
        GridView.SetFocusedRowCellValue(GridView.Columns("Machinelocationcode"), myFormParameterStrA)
    End Sub
End Class
