' Deletes a tool code and its rows in the related tables inside one transaction, and previews or
' opens the report designer for a single tool code. Both routines pick the provider from
' myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL) and build the connection and command to match.
' They open the connection with myStrConn and write an audit row through the matching SaveLog
' routine on the same connection and transaction. The form fields myConn, myCmd, myTr, mySqldr and
' myAdapter are shared by both routines and reassigned on each call. Permission flags equal to "N"
' end either routine without a message.
Imports DevExpress
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Win32
Imports Stimulsoft.Report
Imports Stimulsoft.Base
Imports System.Drawing.Drawing2D
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class Frm_toolcode
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Removes the tool code in TxtToolcode from four tables and logs the deletion, all under one
    ''' transaction, so either every delete and the log row commit together or nothing does.
    ''' </summary>
    Private Sub DeleteData()

        ' A user without delete rights gets no feedback; the routine just returns.
        If mCandelete = "N" Then
            Exit Sub
        End If

        ' An empty code is rejected before any connection is made.
        If TxtToolcode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Any value other than 0, 1 or 2 leaves myConn and myCmd holding whatever they referenced
        ' before.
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

            With myConn
                ' The connection string can only be changed on a closed connection, so a
                ' connection left open is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The transaction starts before the existence check so that the check, the deletes and
            ' the log row all run on the same transaction, which every command must carry in its
            ' Transaction property.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)


            mSql = "Select * From Toolcodemain Where Toolcode=@Toolcode"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)

                mySqldr = .ExecuteReader()

            End With

            ' Read advances to the first row; HasRows then tells whether the code exists at all.
            mySqldr.Read()

            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Exit Sub here still passes through Finally, which resets the caption and closes
                ' the connection without a commit.
                Exit Sub
            End If

            ' The reader is closed before the deletes because the same connection runs the
            ' commands that follow, and an open reader would block them.
            mySqldr.Close()


            ' Parameters are cleared and added again for each statement, so exactly one @Toolcode
            ' value is bound each time.
            mSql = "Delete From Toolcodemain "
            mSql = mSql & "Where Toolcode=@Toolcode "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)

                .ExecuteNonQuery()
            End With


            mSql = "Delete From Toolcodecount "
            mSql = mSql & "Where Toolcode=@Toolcode "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                .ExecuteNonQuery()
            End With
            '=== ลบข้อมูล ในไฟล์ Toollocation =================================
            mSql = "Delete From Toolcodelocation "
            mSql = mSql & "Where Toolcode=@Toolcode "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                .ExecuteNonQuery()
            End With


            mSql = "Delete From ToolcodeSN "
            mSql = mSql & "Where Toolcode=@Toolcode "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                .ExecuteNonQuery()
                ' Parameters are cleared again so the log routine receives myCmd with no leftover
                ' @Toolcode.
                .Parameters.Clear()
            End With

            ' Action code "D" marks the log row as a deletion, written inside the same transaction
            ' as the deletes.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtToolcode.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtToolcode.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtToolcode.Text, "D", "", myConn, myCmd, myTr)
            End Select

            ' The input fields are cleared only after a successful commit, so after a failure the
            ' user still sees the code.
            myTr.Commit()
            myConn.Close()
            ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped in its own Try because it can fail too, for example when the
            ' error came from Open before a new transaction existed; that second error is ignored.
            Try
                myTr.Rollback()
            Catch

            End Try


        Finally
            ' Finally runs on every path, including the not-found exit, and always returns the
            ' form caption to Add mode.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()

        End Try


    End Sub

    ''' <summary>
    ''' "P" previews the report; PrintData logs it with action "P".
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub


    ''' <summary>
    ''' "D" opens the designer; PrintData logs it with action "S".
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' Any argument other than "P" is treated as design mode and checked against mCandesign instead
    ''' of mCanprint.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If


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

        Dim mRep As New StiReport
        Dim RepName As String = myReportPath & "\Rep_stcode.mrt"
        Dim mSql As String = ""

        Try
            ' The wait cursor is restored in Finally, so an exception does not leave it set.
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Three queries fill one DataSet under fixed table names, which the report template
            ' refers to by those names.
            mSql = "Select * From Toolcodemain Where Toolcode=@Toolcode"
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
            myAdapter.SelectCommand.Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)

            Dim mDataSet1 As New DataSet
            ' The connection is already open, so Fill leaves it open for the next query.
            myAdapter.Fill(mDataSet1, "Toolcodemain")


            mSql = "Select * From Toolcodecount Where Toolcode=@Toolcode  "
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
            myAdapter.SelectCommand.Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
            myAdapter.Fill(mDataSet1, "Toolcodecount")


            mSql = "Select * From View_toollocation Where Toolcode=@Toolcode  "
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
            myAdapter.SelectCommand.Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
            myAdapter.Fill(mDataSet1, "View_toollocation")


            ' Only preview needs a matching row; design mode goes on with empty tables so the
            ' layout can still be edited, for example with a blank code.
            If mChkprintdata = "P" Then
                If mDataSet1.Tables("Toolcodemain").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The template is loaded and compiled before its variables are set and the data is
            ' registered.
            RepName = myReportPath & "\Rep_toolcode.mrt"
            mRep.ScriptLanguage = StiReportLanguageType.VB
            mRep.Load(RepName)
            mRep.Compile()
            ' The company name and the current user's name are passed to the report as variables.
            mRep("Companyname") = myCompanyName
            mRep("Printname") = myUserName
            mRep.RegData(mDataSet1)
            If mChkprintdata = "P" Then
                mRep.Show()
            Else
                mRep.Design()
            End If

            ' A transaction is opened only for the audit row, after the report has been shown or
            ' designed.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0
                    ' Action code "P" logs a preview and "S" logs a design session.
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtToolcode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtToolcode.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtToolcode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtToolcode.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtToolcode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtToolcode.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select

            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            ' No rollback is attempted here, so a failure while logging is only reported to the
            ' user.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Finally
            Cursor.Current = Cursors.Default
            ' Finally restores the cursor and closes the connection, including after the not-found
            ' exit, which has already closed it once.
            myConn.Close()

        End Try


    End Sub


End Class
