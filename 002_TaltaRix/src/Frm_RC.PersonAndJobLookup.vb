' Looks up a person by code into the person text boxes, and lets the user pick a machine location
' or a job through dialog forms, copying the chosen job's customer, product and status fields into
' the focused grid row. Each lookup creates a connection and command for the provider chosen by
' myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL), opens it with myStrConn, runs a parameterized
' query, reads the first row and closes. After each dialog closes, its choice is read from
' myFormParameterStrA. The job query filters on the person code already in TxtPersoncode, so the
' person must be shown before a job is picked.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Partial Public Class Frm_RC
    Inherits System.Windows.Forms.Form

    Private Sub ShowPersoncode(ByVal SeekCode As String)

        ' For any myDatabasetype other than 0, 1 or 2, myConn and myCmd are not reassigned and
        ' keep whatever objects they already held.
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

        Dim StrSql As String = ""
        Dim mySqlda As OleDb.OleDbDataReader
        Dim mySqlda1 As SqlClient.SqlDataReader
        Dim mySqlda2 As MySql.Data.MySqlClient.MySqlDataReader
        Dim Anum As Integer

        Try
            ' An empty code returns before any connection is opened, and a Nothing code throws
            ' inside the Try and ends in the warning box.
            If SeekCode.Length = 0 Then
                Exit Sub '---Exit
            End If

            ' The connection string is set only after any open connection is closed, so the same
            ' object can be reopened on each lookup.
            With myConn
                If .State = ConnectionState.Open Then
                    '------Had connection Database
                    .Close()
                End If
                '----------Connection Database
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim PersonParam As String = "@Personcode"
            ' OleDb binds "?" markers by position, not by name, so for type 0 the query becomes
            ' "Select * From Personcode Where Personcode=? " while the value is still added under
            ' the name "@Personcode".
            If myDatabasetype = 0 Then PersonParam = "?"

            StrSql = "Select * From Personcode Where Personcode=" & PersonParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", SeekCode)
                '---Get data from database
                mySqldr = .ExecuteReader
            End With

            ' Read moves to the first matching row; when none matches, HasRows is False and both
            ' text boxes keep their previous values.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' CStr throws on a DBNull column, which lands in the Catch and shows the warning.
                TxtPersoncode.Text = CStr(mySqldr.Item("Personcode"))
                TxtPersonname.Text = CStr(mySqldr.Item("Personname"))

                mySqldr.Close()
            End If


            '---------Close Database
            myConn.Close()

        Catch ex As Exception
            ' Every error is shown to the user after the mErrorMsg prefix, and the connection is
            ' closed so the next lookup starts fresh.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub RpMachine_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpMachine.ButtonClick
        Dim myFrm As New Frm_seekmachinelocationcode

        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        ' An empty result leaves the focused row's Machinelocationcode as it was.
        If myFormParameterStrA = "" Then
        Else
            GridView.SetFocusedRowCellValue(GridView.Columns("Machinelocationcode"), myFormParameterStrA)
        End If
    End Sub

    Private Sub RpJobNo_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpJobNo.ButtonClick
        Dim myFrm As New Frm_seekjob

        myFrm.Location = New Point(129, 101)
        ' The caller's form name and the current person code are handed to the job dialog through
        ' its text boxes.
        myFrm.TxtChkFrm.Text = Me.Name
        myFrm.TxtPerson.Text = TxtPersoncode.Text
        myFrm.ShowDialog(Me)

        ' ShowJob is called even when nothing was chosen; an empty value makes it return at once
        ' without touching the grid.
        ShowJob(myFormParameterStrA)
    End Sub

    Private Sub ShowJob(ByVal SeekCode As String)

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

        Dim StrSql As String = ""
        ' mChkLoop stays False while the grid is being written and becomes True only when the
        ' lookup finishes without error; an empty code or an exception leaves it False.
        mChkLoop = False
        Dim mySqlda As OleDb.OleDbDataReader
        Dim mySqlda1 As SqlClient.SqlDataReader
        Dim mySqlda2 As MySql.Data.MySqlClient.MySqlDataReader
        Dim Anum As Integer

        Try
            If SeekCode.Length = 0 Then
                Exit Sub '---Exit
            End If

            With myConn
                If .State = ConnectionState.Open Then
                    '------Had connection Database
                    .Close()
                End If
                '----------Connection Database
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim DocParam As String = "@Docno"
            Dim PersonParam As String = "@Personcode"
            If myDatabasetype = 0 Then
                DocParam = "?"
                PersonParam = "?"
            End If

            ' With myJobprocess "Y" only jobs whose Currstatus is PD or PR match, so a job with
            ' any other status is treated as not found.
            If myJobprocess = "Y" Then
                StrSql = "Select * From View_jobperson"
                StrSql = StrSql & " Where Docno=" & DocParam & " And (Currstatus='PD' Or Currstatus='PR')"
                StrSql = StrSql & " And Personcode=" & PersonParam & " "
            Else
                StrSql = "Select * From View_jobperson"
                StrSql = StrSql & " Where Docno=" & DocParam & " "
                StrSql = StrSql & " And Personcode=" & PersonParam & " "
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Parameters.Clear()
                ' Parameters are added in the same order as the markers appear (Docno, then
                ' Personcode), which the positional OleDb binding depends on.
                .Parameters.AddWithValue("@Docno", SeekCode)
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                '---Get data from database
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()

            ' A match copies twelve view columns into the focused row, then loads repair positions
            ' for the same job number after the reader is closed.
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("JobNo"), mySqldr.Item("Docno"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Arcode"), mySqldr.Item("Arcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Arname"), mySqldr.Item("Arname"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Artel"), mySqldr.Item("Artel"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Arfax"), mySqldr.Item("Arfax"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Armobile"), mySqldr.Item("Armobile"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Aremail"), mySqldr.Item("Aremail"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Pdcode"), mySqldr.Item("Pdcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Brandcode"), mySqldr.Item("Brandcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Pdclass"), mySqldr.Item("Pdclass"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Machineno"), mySqldr.Item("Machineno"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Currstatus"), mySqldr.Item("Currstatus"))
                mySqldr.Close()

                ShowRepairposition(SeekCode)
            Else
                ' No match blanks all twelve columns, so a job that belongs to another person or
                ' fails the status filter clears the row instead of keeping old values; repair
                ' positions are not reloaded in this case.
                GridView.SetFocusedRowCellValue(GridView.Columns("JobNo"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Arcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Arname"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Artel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Arfax"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Armobile"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Aremail"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Pdcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Brandcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Pdclass"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Machineno"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Currstatus"), "")
                mySqldr.Close()

            End If

            mChkLoop = True
            '---------Close Database
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the grid reloads repair positions for the focused row's JobNo, with mChkLoop held
    ''' False for the duration of the call.
    ''' </summary>
    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        mChkLoop = False
        ShowRepairposition(CStr(GridView.GetFocusedRowCellValue("JobNo")))
        mChkLoop = True
    End Sub
End Class
