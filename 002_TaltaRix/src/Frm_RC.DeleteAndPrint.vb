' Handles the delete, print and keyboard actions of an RC document form, keyed by the document
' number in TxtDocno. DeleteData and PrintData each build a connection for the database kind in
' myDatabasetype and use DocnoParam so the same SQL runs on OleDb, SQL Server and MySQL. Deletion
' runs inside one ReadCommitted transaction: Jobstatus rows first, then ReUpdateJob and
' UpdateClearRepair, then RChead and RCdetail. Printing fills a DataSet with RChead and RCdetail
' rows and hands it to a Stimulsoft report for preview or design. Both grids share one key map, so
' function keys behave the same in either grid.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns


Partial Public Class Frm_RC
    Inherits System.Windows.Forms.Form


    Private Function DocnoParam() As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@Docno"
    End Function

    ''' <summary>
    ''' Does nothing when mCandelete is "N", when TxtDocno is blank, or when the user answers No.
    ''' Otherwise it removes the document and its job links, then commits and clears the form only
    ''' if every step succeeds.
    ''' </summary>
    Private Sub DeleteData()
        Dim mStr As String
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub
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
        mStr = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command below is attached to this transaction, so a failure at any step leaves
            ' the earlier deletes to be rolled back in the Catch block.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'ตรวจสอบซ้ำ
            mStr = "Select * From RChead Where Docno=" & DocnoParam()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports whether the query found a match, whether or not Read found a row. If
            ' the document is missing, Exit Sub still runs Finally, which closes the connection
            ' without a commit.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The reader has to be closed before myCmd runs another statement on the same
            ' connection.
            mySqldr.Close()

            mStr = "Delete From Jobstatus "
            ' Jobstatus rows are matched both by document number and by Reftype equal to this
            ' form's Name, so links written by other forms for the same number are kept.
            mStr = mStr & "Where Refdoc =" & DocnoParam() & " And Reftype='" & Me.Name & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' These two run before RChead and RCdetail are deleted, so the document's rows still
            ' exist while they work.
            ReUpdateJob()
            UpdateClearRepair()

            mStr = "Delete From  RChead "
            mStr = mStr & "Where Docno=" & DocnoParam()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With

            ' Detail rows are deleted after the header, and the commit below makes both deletes
            ' take effect together.
            mStr = "Delete From RCdetail "
            mStr = mStr & "Where Docno=" & DocnoParam()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            myTr.Commit()
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Errors from Rollback are swallowed, for example when the transaction was never
            ' started, so the first error message is the only one shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down become Tab and Up becomes Shift+Tab, so the arrow keys move between cells
    ''' instead of rows. Setting Handled stops the grid's own arrow handling. F2 to F12 reach the
    ''' form's commands.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf (e.KeyCode = Keys.Down) Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf (e.KeyCode = Keys.Up) Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}") ' Go Back ctr"Down"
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
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same key map as GridView_KeyDown; a change to either handler should be copied to the other.
    ''' </summary>
    Private Sub GridViewDes_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDes.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf (e.KeyCode = Keys.Down) Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf (e.KeyCode = Keys.Up) Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}") ' Go Back ctr"Down"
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
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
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
    ''' With "P" it needs mCanprint and opens a preview. With any other value it needs mCandesign
    ''' and opens the report designer.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim Dsreport As DataSet
        Dim mreportid As String
        Dim report As StiReport
        Dim mStr As String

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

        report = New StiReport()
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mStr = "Select * From RChead Where Docno=" & DocnoParam() & " "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mStr, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mStr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mStr, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)

            Dsreport = New DataSet
            ' The table names passed to Fill, RChead and RCdetail, are the names the report
            ' receives through RegData.
            myAdapter.Fill(Dsreport, "RChead")

            mStr = "Select * From RCdetail Where Docno=" & DocnoParam() & "  "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mStr, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mStr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mStr, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myAdapter.Fill(Dsreport, "RCdetail")

            ' Only preview refuses a missing document. Design mode goes on with empty tables, so
            ' the layout can be edited without an existing document.
            If mChkprintdata = "P" Then
                If Dsreport.Tables("RChead").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            mreportid = myReportPath & "\Rep_RC.mrt"

            report.ScriptLanguage = StiReportLanguageType.Vb
            report.Load(mreportid)

            ' Compile comes before the report("...") assignments below, which set the company and
            ' user values on the compiled report.
            report.Compile()

            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            report("Companyaddr1") = myCompanyAddr1
            report("Companyaddr2") = myCompanyAddr2
            report("CompanyTel") = myCompanyTel
            report("CompanyFax") = myCompanyFax

            report.RegData(Dsreport)

            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If
            ' Closing an ADO.NET connection a second time in Finally does nothing, so both Close
            ' calls are harmless.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' A blank code is skipped, so leaving the box empty does not start a lookup.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If TxtPersoncode.Text <> "" Then
            ShowPersoncode(TxtPersoncode.Text)
        End If
    End Sub

    ''' <summary>
    ''' The seek dialog is modal. Its choice is read from the shared myFormParameterStrA only after
    ''' the dialog closes, and then passed to ShowPersoncode.
    ''' </summary>
    Private Sub BtnSeekPersoncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPersoncode.Click
        Dim frm As New Frm_seekpersoncode
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        ShowPersoncode(myFormParameterStrA)
    End Sub

End Class
