' Deletes a tool-receiving document and prints or designs its report, against whichever of three
' database providers myDatabasetype selects: 0 for OleDb, 1 for SqlClient, 2 for MySQL. The delete
' runs as one ReadCommitted transaction. It checks that the header exists, calls Cutstock, and
' deletes the header. It then resets Toolquan for each tool in the grid from its summed location
' quantities, deletes the detail rows, and writes a "D" log entry before committing. Printing
' fills a DataSet from View_recvtool into a Stimulsoft report and logs the action. SqlParam and
' SetParameter together bind the single parameter each statement uses.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Controls
Partial Public Class Frm_recvtool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Guards run in order: the mCandelete flag "N" returns silently, an empty document number
    ''' warns, and the user must confirm. Only then is a connection opened.
    ''' </summary>
    Private Sub DeleteData()
        Dim i As Integer
        Dim mLocationquan As Decimal
        Dim mToolcode As String
        If mCandelete = "N" Then
            Return
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Return
        End If
        ' *********************************************************************
        Select Case myDatabasetype
            ' A myDatabasetype outside 0 to 2 creates nothing, leaving myConn and myCmd as they
            ' were.
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        ' In deletedata is Delete 
        Dim mySqlStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every statement below sets .Transaction = myTr, so that the header, stock, detail
            ' and log changes commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' **************************************** Delete Table RecvToolhead*******************
            mySqlStr = "Select * From Recvtoolhead Where Docno=" & SqlParam("Docno")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTr
                SetParameter(myCmd, "Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' No header row for this number means nothing is deleted. The Finally block still
            ' closes the connection and resets the form mode.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The reader is closed before the same command and connection run the next statement.
            mySqldr.Close()
            myCmd.Parameters.Clear()
            ' Cutstock runs after the header is confirmed and before any header or detail row is
            ' deleted.
            Call Cutstock()
            mySqlStr = "Delete From  Recvtoolhead "
            mySqlStr = mySqlStr & "Where Docno=" & SqlParam("Docno")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTr
                SetParameter(myCmd, "Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            ' **************************************** Update toolcodemain 
            GridView.MoveFirst()
            ' Rows are walked by moving grid focus, because GetFocusedRowCellValue reads only the
            ' focused row. MoveFirst sets the start and MoveNext advances once per pass, so 3 rows
            ' give i = 0, 1, 2.
            For i = 0 To GridView.RowCount - 1
                mToolcode = GridView.GetFocusedRowCellValue("Toolcode")
                ' SUM returns NULL when the tool has no location rows, which the IsDBNull check
                ' turns into 0. Locations holding 5 and 3 give Toolquan 8.
                mySqlStr = "Select Sum(Toolcodelocation.Locationquan) As Locationquans From Toolcodelocation Where  Toolcode=" & SqlParam("Toolcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySqlStr
                    .Connection = myConn
                    .Transaction = myTr
                    ' An empty grid cell binds as an empty string instead of Nothing.
                    SetParameter(myCmd, "Toolcode", If(mToolcode, ""))
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    If IsDBNull(mySqldr.Item("Locationquans")) = True Then
                        mLocationquan = 0
                    Else
                        mLocationquan = mySqldr.Item("Locationquans")
                    End If
                    mySqldr.Close()
                    ' InvariantCulture keeps the decimal point as "." in the SQL text whatever the
                    ' regional settings, so 12.5 is never written as "12,5".
                    mySqlStr = "Update Toolcodemain Set Toolquan=" & mLocationquan.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where Toolcode=" & SqlParam("Toolcode")
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlStr
                        .Connection = myConn
                        .Transaction = myTr
                        SetParameter(myCmd, "Toolcode", If(mToolcode, ""))
                        .ExecuteNonQuery()
                    End With
                    mySqldr.Close()
                End If
                GridView.MoveNext()
            Next
            '------------------------------------------------------------------------- Delete Recvtooldetail
            mySqlStr = "Delete From Recvtooldetail "
            mySqlStr = mySqlStr & "Where Docno=" & SqlParam("Docno")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTr
                SetParameter(myCmd, "Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            ' Parameters are cleared so the log routines receive myCmd without the leftover Docno
            ' parameter.
            myCmd.Parameters.Clear()
            ' *****************************************
            Select Case myDatabasetype
                ' The log entry with action "D" is written inside the same transaction, so it
                ' exists only if the deletion commits.
                Case 0
                    SaveLogAccess(Me.Text, Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            ' The form is cleared only after a successful commit. On error the entered data stays
            ' visible.
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback has its own Try because myTr may be Nothing or already finished when
            ' the failure came before or after the transaction. The empty Catch keeps the first
            ' error as the one reported.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs on every path, including the not-found exit, so the form always returns to
            ' Add mode.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' "P" previews the filled report.
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        ' "D" opens the report designer and is logged as "S".
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' Control goes through these steps: open the connection, fill View_recvtool for the current
    ''' document, load and compile the report, set its variables, show or design it, then log inside
    ''' a short transaction.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim mySqlStr, myPath As String
        Dim myDs As DataSet
        Dim myRpt As New Stimulsoft.Report.StiReport
        mySqlStr = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            ' *********************** Open Conn
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Order By Item keeps report lines in item order.
            mySqlStr = "Select * From View_recvtool Where Docno=" & SqlParam("Docno") & " Order By Item"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySqlStr, myConn)
            End Select
            SetParameter(myAdapter.SelectCommand, "Docno", TxtDocno.Text)
            myDs = New DataSet
            myAdapter.Fill(myDs, "View_recvtool")
            ' The empty-number check comes after the fill and only in print mode. Design mode goes
            ' on with an empty dataset, so the layout can be edited without a document.
            If mChkprintdata = "P" Then
                If Trim(TxtDocno.Text).Length = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            myPath = myReportPath & "\Rep_recvtool.mrt"
            myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myRpt.Load(myPath)
            ' The variables below are set on the compiled report, so Load and Compile must come
            ' first.
            myRpt.Compile()
            myRpt.Item("Companyname") = myCompanyName
            myRpt.Item("Companyaddr1") = myCompanyAddr1
            myRpt.Item("Companyaddr2") = myCompanyAddr2
            myRpt.Item("Companytel") = myCompanyTel
            myRpt.Item("Printname") = myUserName
            ' Both amount-in-words values are built from TxtTotalcost, one in Thai and one in
            ' English using the main and sub currency names.
            myRpt.Item("Thaibaht") = ThaiBaht(TxtTotalcost.Value)
            myRpt.Item("Engbaht") = EngBaht(TxtTotalcost.Value, myMaincurrency, mySubcurrency)
            myRpt.RegData(myDs)
            If mChkprintdata = "P" Then
                myRpt.Show()
            Else
                myRpt.Design()
            End If
            ' The log transaction starts only after Show or Design returns. It records "P" for a
            ' print and "S" for a design.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Function SqlParam(ByVal mName As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & mName
    End Function
    ''' <summary>
    ''' Existing parameters are cleared first, so each command carries exactly one parameter. The
    ''' name is always "@" plus mName. Under OleDb the name is not used to match, but a lone
    ''' parameter fills the single "?" by position.
    ''' </summary>
    Private Sub SetParameter(ByVal cmd As IDbCommand, ByVal mName As String, ByVal mValue As Object)
        cmd.Parameters.Clear()
        Dim myParam As IDbDataParameter = cmd.CreateParameter()
        myParam.ParameterName = "@" & mName
        myParam.Value = mValue
        cmd.Parameters.Add(myParam)
    End Sub
    ' ************************************************************ 
    Private Sub RpLocationmain_ButtonClick(ByVal sender As System.Object, ByVal e As ButtonPressedEventArgs) Handles RpLocationmain.ButtonClick
        ' Opens the location picker for the focused tool row as a modal dialog, passing this
        ' form's Name in TxtChkForm. After it closes, ShowLocationcode receives whatever
        ' myFormParameterStrA then holds.
        Dim myForm As New Frm_seektoollocation
        ' The picker opens at a fixed position.
        myForm.Location = New Point(129, 101)
        myForm.TxtToolcode.Text = GridView.GetFocusedRowCellValue("Toolcode")
        myForm.TxtTooldes.Text = GridView.GetFocusedRowCellValue("Tooldes")
        myForm.TxtToolcount.Text = GridView.GetFocusedRowCellValue("Toolcount")
        myForm.mToolcut = GridView.GetFocusedRowCellValue("Toolcut")
        myForm.mToolsntype = GridView.GetFocusedRowCellValue("Toolsntype")
        myForm.TxtChkForm.Text = Name
        myForm.ShowDialog(Me)
        Call ShowLocationcode(myFormParameterStrA)
    End Sub
End Class
