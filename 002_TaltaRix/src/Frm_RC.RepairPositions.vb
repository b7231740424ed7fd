' Loads and saves repair positions for job detail rows in the GridViewDes grid, against whichever
' provider myDatabasetype selects: 0 is OleDb with positional "?" placeholders, 1 is SqlClient and
' 2 is MySql, both with named "@" parameters. ShowRepairposition fills the grid from View_job for
' one document number. BtnUpdateJob_Click writes each row's Repairposition back to Jobdetail
' inside its own transaction. UpdateJobdetail and UpdateClearRepair use the shared myConn and myTr
' as they find them, so a caller must open the connection and begin the transaction first. The
' lookup dialogs return their choice through the shared myFormParameterStrA field.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Partial Public Class Frm_RC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the command as Object and uses late binding, so one helper serves all three providers.
    ''' Nothing or DBNull becomes an empty string, so a blank cell is written as '' and not as NULL.
    ''' Parameters are appended in call order, and OleDb binds "?" by position, so callers must add
    ''' them in the order the placeholders appear in the SQL.
    ''' </summary>
    Private Sub AddParameter(ByVal mCmd As Object, ByVal mName As String, ByVal mValue As Object)
        If mValue Is Nothing OrElse IsDBNull(mValue) Then mValue = ""
        Dim mPar As Object = mCmd.CreateParameter()
        mPar.ParameterName = mName
        mPar.Value = mValue
        mCmd.Parameters.Add(mPar)
    End Sub

    ''' <summary>
    ''' Replaces the shared myConn with a new connection of the current provider on every call. A
    ''' blank or whitespace-only job still runs a query, filtered on the literal Docno 'BLANK'. This
    ''' keeps the grid bound to View_job's columns while showing only rows whose Docno is exactly
    ''' BLANK.
    ''' </summary>
    Private Sub ShowRepairposition(ByVal mJob As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Try
            Dim MyDS As DataSet
            Dim mSql As String
            If Trim(mJob).Length > 0 Then
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                mSql = "Select * From View_job "
                mSql = mSql & " Where Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " "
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
                ' Under OleDb the name "@Docno" is only a label, and the value fills the single
                ' "?" by position.
                AddParameter(myAdapter.SelectCommand, "@Docno", mJob)
                MyDS = New DataSet
                myAdapter.Fill(MyDS, "View_job")
                ' The Item, Docno and Repairposition columns of this table are the cells the save
                ' routines later read back through GridViewDes.
                Me.GridControlDes.DataSource = MyDS.Tables("View_job")
            Else
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                mSql = "Select * From View_job "
                mSql = mSql & " Where Docno='BLANK' "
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
                MyDS = New DataSet
                myAdapter.Fill(MyDS, "View_job")
                Me.GridControlDes.DataSource = MyDS.Tables("View_job")
            End If
            myConn.Close()

        Catch ex As Exception
            ' On failure the grid keeps whatever data source it had before, and the message is
            ' prefixed with mErrorMsg.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try


    End Sub
    Private Sub BtnUpdateJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdateJob.Click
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
        Dim I As Integer
        Dim mItem As Integer
        Dim mStrSql As String = ""
        ' Returns before any connection is opened if the grid is empty or the user declines the
        ' confirmation prompt.
        If Me.GridViewDes.RowCount = 0 Then Exit Sub
        If MessageBox.Show("ต้องการบันทึกตำแหน่งที่ซ่อมนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' All row updates share one ReadCommitted transaction, so a failure on any row rolls
            ' back the rows already written in this pass.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Rows are visited by moving the focused row rather than by index. Focus starts at row
            ' 0 and advances once per pass, so RowCount passes cover every row. With 3 rows, the
            ' rows at positions 0, 1 and 2 each get one UPDATE.
            Me.GridViewDes.MoveFirst()
            For I = 0 To GridViewDes.RowCount - 1
                ' The cell value is converted to Integer on assignment, so a non-numeric Item
                ' raises an error and triggers the rollback.
                mItem = Me.GridViewDes.GetFocusedRowCellValue("Item")
                Dim mDocno As String = Me.GridViewDes.GetFocusedRowCellValue("Docno")
                mStrSql = "Update Jobdetail Set "
                mStrSql = mStrSql & "Repairposition=" & If(myDatabasetype = 0, "?", "@Repairposition") & " "
                mStrSql = mStrSql & "Where Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " And Item=" & If(myDatabasetype = 0, "?", "@Item") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStrSql
                    .Connection = myConn
                    .Transaction = myTr
                    ' The same command object is reused for every row, so the previous row's
                    ' parameters must be cleared first.
                    .Parameters.Clear()
                    ' Adds Repairposition, then Docno, then Item, matching the placeholder order
                    ' in the SQL as OleDb requires.
                    AddParameter(myCmd, "@Repairposition", Me.GridViewDes.GetFocusedRowCellValue("Repairposition"))
                    AddParameter(myCmd, "@Docno", mDocno)
                    AddParameter(myCmd, "@Item", mItem)
                    .ExecuteNonQuery()
                End With

                Me.GridViewDes.MoveNext()
            Next
            myTr.Commit()


            Me.GridViewDes.MoveFirst()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' Nested so that an error from Rollback itself is swallowed and only the first
                ' error message reaches the user.
                myTr.Rollback()
            Catch

            End Try
        Finally
            Cursor.Current = Cursors.Default
            ' Runs on both success and failure, restoring the cursor and closing the connection.
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Same per-row update loop as the save button, but it does not open a connection, begin or
    ''' commit a transaction, or catch errors. The caller owns myConn and myTr and must commit or
    ''' roll back, and any exception passes up to the caller.
    ''' </summary>
    Private Sub UpdateJobdetail()
        'Save Data

        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select
        Dim I As Integer
        Dim mItem As Integer
        Dim mStrSql As String = ""
        Me.GridViewDes.MoveFirst()
        For I = 0 To GridViewDes.RowCount - 1
            mItem = Me.GridViewDes.GetFocusedRowCellValue("Item")
            Dim mDocno As String = Me.GridViewDes.GetFocusedRowCellValue("Docno")
            mStrSql = "Update Jobdetail Set "
            mStrSql = mStrSql & "Repairposition=" & If(myDatabasetype = 0, "?", "@Repairposition") & " "
            mStrSql = mStrSql & "Where Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " And Item=" & If(myDatabasetype = 0, "?", "@Item") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Repairposition", Me.GridViewDes.GetFocusedRowCellValue("Repairposition"))
                AddParameter(myCmd, "@Docno", mDocno)
                AddParameter(myCmd, "@Item", mItem)
                .ExecuteNonQuery()
            End With

            Me.GridViewDes.MoveNext()
        Next
        Me.GridViewDes.MoveFirst()
    End Sub
    ''' <summary>
    ''' Reads the job numbers listed on the document in TxtDocno from View_RC. It then blanks
    ''' Repairposition in Jobdetail for each of those jobs, all on the caller's open myConn and
    ''' myTr.
    ''' </summary>
    Private Sub UpdateClearRepair()
        'Save Data
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select
        Dim I As Integer
        Dim J As Integer
        Dim mStrSql As String
        Dim mStr As String = "Select   *  From View_RC Where  Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " "
        mStr = mStr & " Order by Docno"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mStr
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            AddParameter(myCmd, "@Docno", Me.TxtDocno.Text)
            ' The reader occupies the connection, so it is closed before the update commands run
            ' on the same connection.
            mySqldr = .ExecuteReader
        End With
        ' Has indexes 0 to 1000, so it holds at most 1001 job numbers; one more qualifying row
        ' raises an index error.
        Dim ArrDoc(1000) As String
        I = 0
        While mySqldr.Read
            ' A JobNo of "-" is skipped. For example, rows J1, -, J2 give ArrDoc = {J1, J2} and I
            ' = 2, so two updates follow.
            If Trim(mySqldr("JobNo")) <> "-" Then
                ArrDoc(I) = mySqldr("JobNo")
                I = I + 1
            End If
        End While
        mySqldr.Close()

        For J = 0 To I - 1
            ' Only Docno is in the WHERE clause, so every Item of each job has its repair position
            ' cleared.
            mStrSql = "Update Jobdetail Set Repairposition='' "
            mStrSql = mStrSql & "Where Docno=" & If(myDatabasetype = 0, "?", "@Docno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Docno", ArrDoc(J))
                .ExecuteNonQuery()
            End With
        Next
    End Sub

    ''' <summary>
    ''' Passes this form's name and person code to the barcode dialog. After the dialog closes, a
    ''' non-blank myFormParameterStrA is treated as a job to show through ShowJob, and focus then
    ''' moves to the next row of GridView.
    ''' </summary>
    Private Sub BtnBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBarcode.Click
        Dim mFrm As New Frm_barcodejob
        mFrm.LabelChkFrm.Text = Me.Name
        mFrm.LabelChkPerson.Text = Me.TxtPersoncode.Text
        mFrm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowJob(myFormParameterStrA)
            Me.GridView.MoveNext()
        End If
    End Sub
    ''' <summary>
    ''' A non-blank pick from the lookup dialog is written only into the focused grid row. It
    ''' reaches Jobdetail once the rows are saved.
    ''' </summary>
    Private Sub RpRepairposition_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpRepairposition.ButtonClick
        'seekRepairposition
        Dim mFrm As New Frm_seekrepairposition
        mFrm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            Me.GridViewDes.SetFocusedRowCellValue(Me.GridViewDes.Columns("Repairposition"), myFormParameterStrA)
        End If
    End Sub

End Class
