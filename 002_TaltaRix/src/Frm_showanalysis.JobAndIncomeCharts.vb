' Builds a yearly job-status analysis and a yearly income analysis for this form, and loads its
' captions from a language file. Each button handler calls a generator. The generator creates
' provider-specific connection and command objects from myDatabasetype (0 OleDb, 1 SqlClient, 2
' MySQL) and opens myConn with myStrConn. It fills a table that starts with no rows, then adds one
' computed row per category and a matching point on a DevExpress chart series, and binds the table
' to a grid. The generators share the form-level myConn, myCmd, myAdapter and mySqldr, so each run
' replaces the previous objects and each reader must be closed before the next query. SetLanguage
' supplies mErrorMsg, which prefixes the warning boxes shown here.
Imports System.Data
#If DatabaseType = - 1 Then
Imports System.Data.OleDb
#Else
Imports System.Data.SqlClient
#End If
Imports MySql.Data.MySqlClient
Imports System.IO
Partial Public Class Frm_showanalysis
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads Language\&lt;form Name&gt;.ns from the application folder, one comma-separated record
    ''' per line. The first field is a tag that picks the helper applying the record: controls,
    ''' radio buttons, the form, tool strips, combos, or one of four grids (GRD1 to GRD4).
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(mFile) Then Exit Sub
        Dim mRecord As String
        Dim mField() As String
        Dim mType As String
        ' Emptied only after the file check above, so a missing language file leaves both combos
        ' with their current items.
        ComboBeginstatus.Items.Clear()
        ComboWarrantytype.Items.Clear()
        Using mReader As StreamReader = File.OpenText(mFile)
            mRecord = mReader.ReadLine
            Do While Not mRecord Is Nothing
                mField = Split(mRecord, ",")
                mType = Trim(mField(0))
                ' Several tags share one helper. A line whose tag matches none of the checks is
                ' skipped without error.
                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mField)
                End If
                If mType = "RBT" Then
                    ShowLangRadio(Me, TabControl, mField)
                End If
                If mType = "FRM" Then
                    ShowLangForm(Me, mField)
                End If
                If mType = "TST" Or mType = "TSP" Then
                    ShowLangToolStrip(Me, mField)
                End If
                If mType = "CMB" Then
                    ShowLangCombo(Me, TabControl, mField)
                End If
                If mType = "GRD1" Then
                    ShowLangGrid(Me, GridViewJob, mField)
                End If
                If mType = "GRD2" Then
                    ShowLangGrid(Me, GridViewIncome, mField)
                End If
                If mType = "GRD3" Then
                    ShowLangGrid(Me, GridViewFinalday, mField)
                End If
                If mType = "GRD4" Then
                    ShowLangGrid(Me, GridViewService, mField)
                End If
                ' Only MSG records whose second field is ERR are used. The text becomes mErrorMsg,
                ' which is shown before the exception message in the generators' warning boxes.
                If mType = "MSG" Then
                    If mField(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mField(1), mField)
                    End If
                End If
                mRecord = mReader.ReadLine
                ' Reading stops at end of file or at the first blank line, so records after a
                ' blank line are never applied. At end of file, Trim turns Nothing into an empty
                ' string, which ends the loop the same way.
                If Trim(mRecord).Length = 0 Then Exit Do
            Loop
            mReader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Like the other buttons, the click only forwards to its generator, which reports its own
    ''' errors.
    ''' </summary>
    Private Sub BtnGenjob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGenjob.Click
        GenJob()
    End Sub

    ''' <summary>
    ''' Counts Jobhead documents of the chosen year for each of 14 status codes and shows the counts
    ''' both as chart points and as grid rows.
    ''' </summary>
    Private Sub GenJob()
        Try
            ' A value other than 0, 1 or 2 leaves myConn and myCmd as they were from the previous
            ' run.
            Select Case myDatabasetype
                Case 0
                    myConn = New System.Data.OleDb.OleDbConnection
                    myCmd = New System.Data.OleDb.OleDbCommand
                Case 1
                    myConn = New System.Data.SqlClient.SqlConnection
                    myCmd = New System.Data.SqlClient.SqlCommand
                Case 2
                    myConn = New MySql.Data.MySqlClient.MySqlConnection
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
            End Select
            Dim mSqlStmt As String = ""
            Dim mStatus As String
            Dim mAmount As Integer
            Dim mRows As DataRow
            Dim mTable As DataTable
            Dim mYear As Integer
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The Docno='Blank' query is used for its shape: it gives a table with Codestatus,
            ' Currstatus and Amount columns typed like Jobhead's. The loop below adds the real
            ' rows.
            mSqlStmt = "Select Docno As Codestatus,Currstatus,Totalall As Amount "
            mSqlStmt &= " From Jobhead  Where Docno='Blank' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mSqlStmt, myConn)
                Case 1
                    myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mSqlStmt, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSqlStmt, myConn)
            End Select
            Dim mDataSet As New DataSet
            myAdapter.Fill(mDataSet, "Jobhead")
            mTable = mDataSet.Tables("Jobhead")
            ChartJob.Series.Item(0).Points.Clear()
            ' The text is converted to Integer implicitly, so non-numeric input raises an
            ' exception that the Catch reports. A year above 2500 is shifted down by 543, so 2566
            ' becomes 2023, while 2023 is used as typed.
            mYear = TxtYearjob.Text
            If mYear > 2500 Then mYear = mYear - 543
            ' Qualitative arguments give each point its own slot in the order added, instead of
            ' placing points on a numeric axis.
            ChartJob.Series.Item(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
            ChartJob.Series.Item(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim i As Integer = 0
            ' i runs from 0 to 13, one pass per status code in the fixed order below, and each
            ' pass runs its own COUNT query.
            While i <= 13
                mStatus = ""
                mAmount = 0
                If i = 0 Then
                    mStatus = "BJ"
                ElseIf i = 1 Then
                    mStatus = "EA"
                ElseIf i = 2 Then
                    mStatus = "QT"
                ElseIf i = 3 Then
                    mStatus = "PD"
                ElseIf i = 4 Then
                    mStatus = "PR"
                ElseIf i = 5 Then
                    mStatus = "WT"
                ElseIf i = 6 Then
                    mStatus = "RC"
                ElseIf i = 7 Then
                    mStatus = "WC"
                ElseIf i = 8 Then
                    mStatus = "DC"
                ElseIf i = 9 Then
                    mStatus = "C1"
                ElseIf i = 10 Then
                    mStatus = "C2"
                ElseIf i = 11 Then
                    mStatus = "HG"
                ElseIf i = 12 Then
                    mStatus = "HB"
                ElseIf i = 13 Then
                    mStatus = "CL"
                End If
                ' The year and the status code are written into the SQL text, and Year(Days)
                ' compares against the year part of the Days column.
                mSqlStmt = "Select  Count(Docno) As Docnos  From Jobhead "
                mSqlStmt = mSqlStmt & " Where Year(Days) =" & mYear & " "
                mSqlStmt = mSqlStmt & " And  Currstatus ='" & mStatus & "' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStmt
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                ' A COUNT query returns one row even when nothing matches, so a status with no
                ' documents yields 0.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mAmount = mySqldr.Item("Docnos")
                Else
                    mAmount = 0
                End If
                ' The reader must be closed before the next ExecuteReader on the same connection,
                ' because the next pass reuses myConn and myCmd.
                mySqldr.Close()
                mRows = mDataSet.Tables("Jobhead").NewRow
                mRows("Currstatus") = mStatus
                mRows("Amount") = mAmount
                mDataSet.Tables("Jobhead").Rows.Add(mRows)
                ' The point's argument is the index i, not the status code. The chart is therefore
                ' labelled 0 to 13 while the grid row shows the code, and Codestatus is left
                ' empty.
                ChartJob.Series.Item(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(i, New Double() {mAmount}))
                i = i + 1
            End While
            ' No sorting keeps the points in loop order, the same order as the grid rows.
            ChartJob.Series.Item(0).SeriesPointsSorting = DevExpress.XtraCharts.SortingMode.None
            GridControlJob.DataSource = mDataSet.Tables("Jobhead")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on success and on failure. The connection may already be closed by the Try
            ' block, and closing it again has no effect.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnGenIncomeyear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGenIncomeyear.Click
        GenChartIncomeyear()
    End Sub

    ''' <summary>
    ''' Computes each month's income for one year as the Salehead total plus the Jobbillhead total.
    ''' This gives 12 chart points and grid rows, plus a yearly total shown in LbTotalSaleyear.
    ''' </summary>
    Private Sub GenChartIncomeyear()
        Try

            Select Case myDatabasetype
                Case 0
                    myConn = New System.Data.OleDb.OleDbConnection
                    myCmd = New System.Data.OleDb.OleDbCommand
                Case 1
                    myConn = New System.Data.SqlClient.SqlConnection
                    myCmd = New System.Data.SqlClient.SqlCommand
                Case 2
                    myConn = New MySql.Data.MySqlClient.MySqlConnection
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
            End Select
            Dim mSqlStmt As String
            Dim mTotal, mSaleTotal, mJob As Decimal
            Dim mRows As DataRow
            Dim mYear, mMonths As Integer
            Dim mMonthyr As String
            Cursor.Current = Cursors.WaitCursor
            ' Same year rule as GenJob: 2566 becomes 2023.
            mYear = TxtIncomeyear.Text
            If mYear > 2500 Then mYear = mYear - 543
            ChartIncomeYear.Series.Item(0).Points.Clear()
            mSqlStmt = ""
            mMonths = 0
            ChartIncomeYear.Series.Item(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
            ChartIncomeYear.Series.Item(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Gives a row-less table with Months and Income columns that the month loop fills.
            mSqlStmt = "Select Docno As Months,Totalall As Income "
            mSqlStmt &= " From Salehead  Where Docno='Blank' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mSqlStmt, myConn)
                Case 1
                    myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mSqlStmt, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSqlStmt, myConn)
            End Select
            Dim mDataSet As New DataSet
            myAdapter.Fill(mDataSet, "Salehead")
            ' mTotal is reset once per run and accumulates across months. mSaleTotal and mJob are
            ' reset each month, so a month without sales or bills contributes 0.
            mSaleTotal = 0 : mJob = 0 : mTotal = 0
            mMonths = 1
            While mMonths <= 12
                mSaleTotal = 0 : mJob = 0
                mSqlStmt = "Select Sum(Totalall) As Chktotalall From Salehead "
                mSqlStmt = mSqlStmt & "Where Month(Days)=" & mMonths & " And Year(Days)=" & mYear & ""
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStmt
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' SUM over no matching rows returns NULL, and the DBNull check then leaves
                    ' that month's value at 0.
                    If Not IsDBNull(mySqldr.Item("Chktotalall")) Then
                        mSaleTotal = mySqldr.Item("Chktotalall")
                    End If
                End If
                mySqldr.Close()
                mSqlStmt = "Select Sum(Totalall) As Chktotalall From Jobbillhead "
                mSqlStmt = mSqlStmt & "Where Month(Days)=" & mMonths & " And Year(Days)=" & mYear & ""
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStmt
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    If Not IsDBNull(mySqldr.Item("Chktotalall")) Then
                        mJob = mySqldr.Item("Chktotalall")
                    End If
                End If
                mySqldr.Close()
                ' For example, sales of 1,000 and job bills of 250.50 in March give a March value
                ' of 1,250.50, which is also added to the yearly total.
                mTotal = mTotal + mSaleTotal + mJob
                ' Trim turns the month number into text, and one-digit months are padded, so 3
                ' becomes "03" and 11 stays "11". All twelve labels are therefore two characters
                ' wide.
                mMonthyr = Trim(mMonths)
                If mMonthyr.Length = 1 Then mMonthyr = "0" & mMonthyr
                mRows = mDataSet.Tables("Salehead").NewRow
                mRows("Months") = mMonthyr
                mRows("Income") = mSaleTotal + mJob
                mDataSet.Tables("Salehead").Rows.Add(mRows)
                ChartIncomeYear.Series.Item(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(mMonthyr, New Double() {mSaleTotal + mJob}))
                mMonths = mMonths + 1
            End While
            ChartIncomeYear.Series.Item(0).SeriesPointsSorting = DevExpress.XtraCharts.SortingMode.None
            GridControlIncome.DataSource = mDataSet.Tables("Salehead")
            ' The label's caption is kept in its Tag at the first refresh; each refresh shows it with the current total.
            If LbTotalSaleyear.Tag Is Nothing Then LbTotalSaleyear.Tag = LbTotalSaleyear.Text
            ' The format adds thousands separators and two decimals, so 1234567.5 shows as
            ' 1,234,567.50.
            LbTotalSaleyear.Text = LbTotalSaleyear.Tag & ": " & Format(mTotal, "##,##0.00")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnGenFinalday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGenFinalday.Click
        GenFinaldayJob()
    End Sub
End Class
