' Saves a new PD document, a header row plus one detail row for each grid line with a job number,
' in a single transaction on an OleDb, SQL Server or MySQL connection chosen by myDatabasetype.
' AddData shares the form-level myConn, myCmd, myTr and reader across every statement, so it
' reuses one command object and clears its parameters before building each new SQL text. SqlParam
' attaches a value to that shared command and returns the placeholder to splice into the text, so
' the order of its calls is the order of values in each statement. Any failure rolls back
' everything, including an advanced document counter.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_PD
    Inherits System.Windows.Forms.Form

    Private Sub AddData()
        Dim aSql As String
        Dim myOLDr As OleDb.OleDbDataReader
        Dim myOLTran As OleDb.OleDbTransaction
        Dim mySQDr As SqlDataReader
        Dim mySQTran As SqlTransaction
        Dim myMYDr As MySqlDataReader
        Dim myMYTran As MySqlTransaction

        Dim Docrun As Int32
        Dim myrun As Int32
        Dim Rowrun As Int32

        Dim myErr As Exception
        ' These guards run before any connection is made: no add permission, an empty document
        ' number or a No answer each leave without touching the database.
        If mCanadd = "N" Then
            Exit Sub
        End If

        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        aSql = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every statement below is bound to this transaction, so the counter update, header
            ' and details commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Automatic numbering needs both flags set to Y. For example, a PDdocrun of 41 gives
            ' PDdocref followed by RunDigit(42) as the document number, and 42 is written back as
            ' the counter; a later failure rolls that counter back too.
            If myRunDoc = "Y" AndAlso mChkrundoc = "Y" Then
                aSql = "Select * From Docno"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = aSql
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' When Docno has no row, the document number typed by the user is kept.
                If mySqldr.HasRows = True Then
                    TxtDocno.Text = mySqldr.Item("PDdocref") & RunDigit(mySqldr.Item("PDdocrun") + 1)
                    Docrun = mySqldr.Item("PDdocrun")
                    Docrun = Docrun + 1
                    mySqldr.Close()
                    aSql = "Update Docno Set PDdocrun=" & Docrun & ""
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = aSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                mySqldr.Close()
            End If
            ' Clearing restarts parameter names at @p0, so the duplicate check binds only the
            ' document number.
            myCmd.Parameters.Clear()
            aSql = "Select * From PDhead  Where Docno=" & SqlParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = aSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            myCmd.Parameters.Clear()
            mySqldr.Read()
            ' An existing header with this number stops the save: Exit Try skips the inserts and
            ' the commit and goes straight to Finally.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                Exit Try
            End If
            mySqldr.Close()

            myCmd.Parameters.Clear()
            aSql = "Insert Into PDhead(Docno,Days,Times,Personcode,Personname)"
            aSql = aSql & " Values (" & SqlParam(TxtDocno.Text) & ","
            ' The date goes in as a quoted literal from CheckDate rather than through SqlParam, so
            ' it adds no parameter and the remaining placeholders stay in column order for OleDb's
            ' positional markers.
            aSql = aSql & "'" & CheckDate(TxtDays.DateTime) & "',"
            aSql = aSql & SqlParam(TxtTimes.Text) & ","
            aSql = aSql & SqlParam(TxtPersoncode.Text) & ","
            aSql = aSql & SqlParam(TxtPersonname.Text) & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = aSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myCmd.Parameters.Clear()

            ' Rows are read through the focused row, so MoveFirst and the MoveNext at the end of
            ' each pass move focus across RowCount rows; rows with an empty JobNo are skipped.
            GridView.MoveFirst()
            For Rowrun = 0 To GridView.RowCount - 1
                If (GridView.GetFocusedRowCellValue("JobNo") & "").Length > 0 Then
                    UpdateJob()
                    ' Cleared after UpdateJob so this insert numbers its fifteen parameters from
                    ' @p0 whatever that call left on myCmd.
                    myCmd.Parameters.Clear()
                    aSql = "Insert Into PDdetail(Docno,Machinelocationcode,JobNo,Arcode,Arname,Artel,Arfax,Armobile,Aremail,"
                    aSql += "Pdcode,Brandcode,Pdclass,Machineno,Currstatus,Comments)"
                    aSql = aSql & " Values (" & SqlParam(TxtDocno.Text) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Machinelocationcode")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("JobNo")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Arcode")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Arname")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Artel")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Arfax")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Armobile")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Aremail")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Pdcode")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Brandcode")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Pdclass")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Machineno")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Currstatus")) & ","
                    aSql = aSql & SqlParam(GridView.GetFocusedRowCellValue("Comments")) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = aSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                    myCmd.Parameters.Clear()
                End If
                GridView.MoveNext()
            Next

            myTr.Commit()

            ' Puts grid focus back on the first row after the loop left it on the last.
            GridView.MoveFirst()

            If myClearText = "Y" Then ClearText()
        Catch myErr
            MessageBox.Show(mErrorMsg & myErr.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' A failed rollback is swallowed, so the error already shown is the only message the
            ' user sees.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            ' Finally runs on every path, including the duplicate exit, so the connection is
            ' closed whether or not the commit happened.
            myConn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal; Nothing becomes an
    ''' empty string through the concatenation.
    ''' </summary>
    Private Function SqlText(ByVal aValue As Object) As String
        Return Replace(aValue & "", "'", "''")
    End Function

    Private Function SqlParam(ByVal aValue As Object) As String
        ' Names follow the current count, so with two parameters already on myCmd the next is @p2;
        ' this relies on Parameters being cleared before each statement.
        Dim aName As String = "@p" & myCmd.Parameters.Count
        Dim aParam As IDbDataParameter = myCmd.CreateParameter()
        aParam.ParameterName = aName
        ' The value is always stored as a string, and Nothing becomes an empty string rather than
        ' DBNull.
        aParam.Value = aValue & ""
        myCmd.Parameters.Add(aParam)
        ' OleDb uses positional ? markers and ignores the name, so values must be added in the
        ' order their placeholders appear; SQL Server and MySQL get the @pN name.
        If myDatabasetype = 0 Then Return "?"
        Return aName
    End Function

End Class
