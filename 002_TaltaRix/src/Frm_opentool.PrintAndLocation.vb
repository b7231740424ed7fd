' Prints or designs the report for the current document, and fills the location and serial number
' cells of the focused grid row from a tool location lookup. Both routines pick provider classes
' by the shared myDatabasetype value (0 OLE DB, 1 SQL Server, 2 MySQL) and reuse the form-wide
' myConn, myCmd, myAdapter and mySqldr fields, opening a new connection each time. PrintData reads
' the document's rows from View_opentool and passes them to a Stimulsoft report along with company
' details and the total cost written in words. It then writes an access-log entry inside a
' transaction. ShowLocationcode sets mChkLoop to False while it writes to the grid and sets it
' back to True in Finally.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Imports Stimulsoft.Base
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Engine
Imports Stimulsoft.Report.Dictionary
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Chart

Imports System.Reflection.MethodBase

Partial Public Class Frm_opentool
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Passes "P", so the report is previewed and the log entry uses action code "P".
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' Passes "D"; any value other than "P" opens the designer and is logged as action "S".
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    Private Sub PrintData(ByVal mChkprintdata As String)
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case 1 : myConn = New SqlConnection : myCmd = New SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select
        Dim ds As DataSet
        Dim myPath As String
        Dim report As StiReport = New StiReport
        Dim mySql As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Rows are sorted by Item, so the report lines follow item order.
            mySql = "Select * From View_opentool" & _
                " Where Docno=@Docno" & _
                " Order By Item"

            ' Each provider needs its own adapter and command types, and each binds @Docno to the
            ' untrimmed text of TxtDocno.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            End Select
            ds = New DataSet
            ' The fill runs before the blank-number check, so the query is sent even when the
            ' document number is empty.
            myAdapter.Fill(ds, "View_opentool")
            If mChkprintdata = "P" Then
                ' Only preview rejects a blank or whitespace-only document number; design mode
                ' goes on with whatever rows were fetched for that value.
                If Trim(TxtDocno.Text).Length = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The layout file is loaded from myReportPath; if the file is missing or invalid, Load
            ' throws and control goes to the Catch block.
            myPath = myReportPath & "\Rep_opentool.mrt"
            report.ScriptLanguage = StiReportLanguageType.VB
            report.Load(myPath)
            report.Compile()

            ' The report variables are set by name after Compile, which is when the compiled
            ' report holds them.
            report("Companyname") = myCompanyName
            report("Companyaddr1") = myCompanyAddr1
            report("Companyaddr2") = myCompanyAddr2
            report("Companytel") = myCompanyTel
            report("Printname") = myUserName

            ' The total cost is written out in words twice: in Thai by ThaiBaht, and in English by
            ' EngBaht using the main and sub currency names.
            report("Thaibaht") = ThaiBaht(TxtTotalcost.Value)
            report("Engbaht") = EngBaht(CStr(TxtTotalcost.Value), myMaincurrency, mySubcurrency)
            report.RegData(ds)

            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If

            ' The log runs on the same open connection inside a ReadCommitted transaction. Each
            ' SaveLog routine receives the shared fields cast to the concrete types created by the
            ' first Select Case, so the two Select blocks must stay in step.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, Me.TxtDocno.Text, "P", "", CType(myConn, OleDbConnection), CType(myCmd, OleDbCommand), CType(myTr, OleDbTransaction))
                    Else
                        SaveLogAccess(Me.Text, Me.Name, Me.TxtDocno.Text, "S", "", CType(myConn, OleDbConnection), CType(myCmd, OleDbCommand), CType(myTr, OleDbTransaction))
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, Me.TxtDocno.Text, "P", "", CType(myConn, SqlConnection), CType(myCmd, SqlCommand), CType(myTr, SqlTransaction))
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, Me.TxtDocno.Text, "S", "", CType(myConn, SqlConnection), CType(myCmd, SqlCommand), CType(myTr, SqlTransaction))
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, Me.TxtDocno.Text, "P", "", CType(myConn, MySqlConnection), CType(myCmd, MySqlCommand), CType(myTr, MySqlTransaction))
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, Me.TxtDocno.Text, "S", "", CType(myConn, MySqlConnection), CType(myCmd, MySqlCommand), CType(myTr, MySqlTransaction))
                    End If
            End Select

            ' Commit is reached only if logging succeeds; if an exception occurs, the transaction
            ' is never committed and Finally closes the connection.
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Exit Sub inside Catch still runs Finally, which resets the cursor and closes the
            ' connection.
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Checks the location code typed for the focused row's tool against View_toollocation. It then
    ''' writes back either the stored location with the first active serial number, or empty
    ''' strings.
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String)
        Dim mySql As String
        Dim Thistoolcode As String
        ' An empty code returns before mChkLoop or the connection are touched.
        If SeekCode.Length = 0 Then Exit Sub
        ' mChkLoop stays False for the whole lookup, including the grid writes, and Finally
        ' restores it even after an error.
        mChkLoop = False
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case 1 : myConn = New SqlConnection : myCmd = New SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select

        mySql = ""
        Thistoolcode = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Thistoolcode = CStr(GridView.GetFocusedRowCellValue("Toolcode"))
            mySql = "Select * From View_toollocation " & _
                " Where Toolcode =@Toolcode "
            mySql = mySql & "And Locationcode =@Locationcode"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Toolcode", Thistoolcode)
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used; HasRows reports whether any row matched at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Locationmain takes the code as stored in the view, and SN is cleared before any
                ' serial lookup.
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Locationmain"), mySqldr.Item("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("SN"), "")
                ' For tools with Toolsntype "Y", active serials (SNStatus 'Y') at that tool and
                ' location are read in SN order, and the first one is written. For example,
                ' serials A002 and A001 give A001.
                If mySqldr.Item("Toolsntype") = "Y" Then
                    mySql = "Select  *  From View_toolsn " & _
                        " WHERE " & _
                        " Toolcode=@Toolcode "
                    mySql = mySql & " And Locationcode=@Locationcode"
                    mySql = mySql & " And SNStatus='Y'"
                    mySql = mySql & " Order by SN"
                    ' The new parameters are read from the first reader before it is closed,
                    ' because the command cannot run again on this connection while that reader is
                    ' still open.
                    myCmd.Parameters.Clear()
                    myCmd.Parameters.AddWithValue("@Toolcode", mySqldr.Item("Toolcode"))
                    myCmd.Parameters.AddWithValue("@Locationcode", mySqldr.Item("Locationcode"))
                    mySqldr.Close()
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns.Item("SN"), mySqldr.Item("SN"))
                    Else
                        ' If there is no active serial, the location is cleared as well, so the
                        ' row ends up as if the location were not found.
                        GridView.SetFocusedRowCellValue(GridView.Columns.Item("Locationmain"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns.Item("SN"), "")
                    End If
                End If
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("SN"), "")
            End If
            ' The reader is closed before the connection it depends on.
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        Finally
            mChkLoop = True
        End Try

    End Sub

End Class
