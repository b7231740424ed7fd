' Fills the finalday-job and service tabs of the analysis form and prints the form. The data comes
' from whichever engine myDatabasetype selects: 0 for OleDb, 1 for SQL Server or 2 for MySQL.
' GenFinaldayJob loads Jobhead rows in a date range, swaps their warranty and status codes for
' combo display text and binds them to a grid. GenService counts new service cards per month of
' one year and feeds both a grid and a chart. Both loaders rebuild the shared myConn, myCmd and
' myAdapter fields on every call and close the connection when done. Selecting a tab runs its
' loader, and the print buttons share one landscape print routine.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_showanalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads Jobhead rows whose Finalday lies between the two date pickers, in Docno order.
    ''' ComboWarrantytype and ComboBeginstatus serve as lookup tables: setting SelectedIndex and
    ''' then reading Text gives the display label. Their item order must therefore match the code
    ''' order used below. Both combos are left showing the values of the last row processed.
    ''' </summary>
    Private Sub GenFinaldayJob()
        ' The connection and command objects must match the provider of the adapter built further
        ' down for the same myDatabasetype value.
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
        Dim mDs As DataSet
        Dim mOledr As OleDbDataReader
        Dim mSqldr As SqlDataReader
        Dim mMydr As MySqlDataReader
        Dim mSql As String
        ' SeekDate's output is joined straight into the SQL text, so it must already be a date
        ' literal that the active engine accepts.
        mSql = "Select  * From Jobhead Where Finalday between " & SeekDate(TxtDaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " Order by Docno"
        Try

            ' A connection left open by an earlier call is closed first, because ADO.NET refuses a
            ' ConnectionString change while the connection is open.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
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
            mDs = New DataSet
            ' The table is named "Jobhead" here, and every later lookup and the grid binding use
            ' that name.
            myAdapter.Fill(mDs, "Jobhead")
            Dim mC As Integer = 0
            For mC = 0 To mDs.Tables("Jobhead").Rows.Count - 1
                ' Code "1" maps to item 0 and "2" to item 1; every other code, including
                ' unexpected ones, falls through to item 2.
                If mDs.Tables("Jobhead").Rows(mC).Item("Warrantytype") = "1" Then
                    ComboWarrantytype.SelectedIndex = 0
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Warrantytype") = "2" Then
                    ComboWarrantytype.SelectedIndex = 1
                Else
                    ComboWarrantytype.SelectedIndex = 2
                End If
                ' Only the in-memory table changes, so the grid shows the label instead of the
                ' code; this method sends nothing back to the database.
                mDs.Tables("Jobhead").Rows(mC).Item("Warrantytype") = ComboWarrantytype.Text
                ' Codes BJ to CL pick ComboBeginstatus items 0 to 13 in this order. A code not
                ' listed clears the combo's selection, and the row keeps its code.
                If mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "BJ" Then
                    ComboBeginstatus.SelectedIndex = 0
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "EA" Then
                    ComboBeginstatus.SelectedIndex = 1
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "QT" Then
                    ComboBeginstatus.SelectedIndex = 2
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "PD" Then
                    ComboBeginstatus.SelectedIndex = 3
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "PR" Then
                    ComboBeginstatus.SelectedIndex = 4
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "WT" Then
                    ComboBeginstatus.SelectedIndex = 5
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "RC" Then
                    ComboBeginstatus.SelectedIndex = 6
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "WC" Then
                    ComboBeginstatus.SelectedIndex = 7
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "DC" Then
                    ComboBeginstatus.SelectedIndex = 8
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "C1" Then
                    ComboBeginstatus.SelectedIndex = 9
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "C2" Then
                    ComboBeginstatus.SelectedIndex = 10
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "HG" Then
                    ComboBeginstatus.SelectedIndex = 11
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "HB" Then
                    ComboBeginstatus.SelectedIndex = 12
                ElseIf mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = "CL" Then
                    ComboBeginstatus.SelectedIndex = 13
                Else
                    ComboBeginstatus.SelectedIndex = -1
                End If
                If ComboBeginstatus.SelectedIndex >= 0 Then mDs.Tables("Jobhead").Rows(mC).Item("Currstatus") = ComboBeginstatus.Text
            Next

            ' Binding happens after the loop, so the grid receives rows that already carry the
            ' translated text.
            GridControlFinalday.DataSource = mDs.Tables("Jobhead")
            myConn.Close()
        Catch ex As Exception
            ' On failure the grid keeps whatever source it had before, and the connection is still
            ' closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub BtnGenService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGenService.Click
        GenService()
    End Sub
    ''' <summary>
    ''' Builds one row and one chart point for each month of the typed year. Each value counts the
    ''' Servicecardhead rows with Cardstatus 'N' whose Begincontract falls in that month. The work
    ''' takes twelve separate count queries on one open connection.
    ''' </summary>
    Private Sub GenService()
        Dim mDs As DataSet
        Dim mOledr As OleDbDataReader
        Dim mSqldr As SqlDataReader
        Dim mMydr As MySqlDataReader
        Dim mMonth As String
        Dim mAmount As Integer
        Dim mMonths As Integer
        Dim mYear As Integer
        Dim mRowHead As DataRow
        Dim mSql As String
        Try
            'read data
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
            Cursor.Current = Cursors.WaitCursor
            ' CInt throws on non-numeric text, which the Catch reports. A year above 2500 is
            ' reduced by 543, so 2567 becomes 2024, and smaller values pass unchanged.
            mYear = CInt(TxtYearservice.Text)
            If mYear > 2500 Then
                mYear = mYear - 543
            End If
            ChartService.Series(0).Points.Clear()
            mSql = ""
            mMonths = 0
            ChartService.Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
            ChartService.Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' The query only supplies the column shape, Months from Cardno and Amount from
            ' Totalamount. A card actually numbered Blank would also be loaded, as a row ahead of
            ' the months.
            mSql = "Select Cardno As Months,Totalamount As Amount "
            mSql = mSql & " From Servicecardhead  Where Cardno='Blank' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            mDs = New DataSet
            myAdapter.Fill(mDs, "Servicecardhead")
            mAmount = 0
            ' mMonths is the month number, running from 1 to 12, inside this loop.
            For mMonths = 1 To 12
                mAmount = 0

                mSql = "Select Count(Cardno) As Amount From Servicecardhead "
                mSql = mSql & "Where Month(Begincontract)=" & mMonths & " And Year(Begincontract)=" & mYear & " "
                mSql = mSql & "And Cardstatus = 'N' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    ' The reader must be closed each pass before the next ExecuteReader runs on
                    ' the same connection.
                    mySqldr = .ExecuteReader
                End With
                ' A Count query returns one row. A month with no cards therefore gives 0 through
                ' the count, and the DBNull guard also leaves mAmount at 0.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    If Not IsDBNull(mySqldr.Item("Amount")) Then
                        mAmount = mySqldr.Item("Amount")
                    End If
                End If
                mySqldr.Close()
                mMonth = Trim(CStr(mMonths))
                ' Pads single digits, so month 3 becomes "03" and the labels run 01 to 12.
                If mMonth.Length = 1 Then mMonth = "0" & mMonth

                'create data table
                mRowHead = mDs.Tables("Servicecardhead").NewRow
                mRowHead.Item("Months") = mMonth
                mRowHead.Item("Amount") = mAmount
                mDs.Tables("Servicecardhead").Rows.Add(mRowHead)
                ' Points are added in month order, and the qualitative argument scale treats each
                ' label as a category rather than a number.
                ChartService.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(mMonth, mAmount))
            Next
            ' Turning sorting off keeps the insertion order, January to December.
            ChartService.Series(0).SeriesPointsSorting = DevExpress.XtraCharts.SortingMode.None
            GridControlService.DataSource = mDs.Tables("Servicecardhead")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The Finally block restores the cursor and closes the connection even after an error;
            ' closing an already closed ADO.NET connection does nothing.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub BtnPrintIncomeyear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintIncomeyear.Click
        PrintData()
    End Sub
    Private Sub BtnPrintSaleday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintData()
    End Sub
    Private Sub BtnPrintjob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintjob.Click
        PrintData()
    End Sub
    Private Sub BtnPrintFinalday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintFinalday.Click
        PrintData()
    End Sub

    Private Sub BtnPrintService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintService.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Reapplies landscape orientation and margins of 50 top and 150 left, in hundredths of an
    ''' inch, on every call before printing. As a result each print button gives the same layout.
    ''' </summary>
    Private Sub PrintData()
        PrintForm.PrinterSettings.DefaultPageSettings.Landscape = True
        PrintForm.PrinterSettings.DefaultPageSettings.Margins.Top = 50
        PrintForm.PrinterSettings.DefaultPageSettings.Margins.Left = 150
        PrintForm.Print()
    End Sub

    ''' <summary>
    ''' Each tab reloads from the database every time it is selected: tabs 0 to 3 run their own
    ''' loader, and any other index loads nothing.
    ''' </summary>
    Private Sub TabControl_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl.Selected
        If TabControl.SelectedIndex = 0 Then
            GenJob()
        End If
        If TabControl.SelectedIndex = 1 Then
            GenChartIncomeyear()
        End If
        If TabControl.SelectedIndex = 2 Then
            GenFinaldayJob()
        End If
        If TabControl.SelectedIndex = 3 Then
            GenService()
        End If

    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward with Tab, while Up sends Shift+Tab through the SendKeys
    ''' "+" prefix. F9 closes the form. Ctrl+L opens the language dialog unless myVersion is "SS",
    ''' and it passes this form's name through myFormParameterStrA.
    ''' </summary>
    Private Sub Frm_showanalysis_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        'Ctrl+L
        If (e.Control) And (e.KeyCode = Keys.L) Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim rFrmLanguage = New Frm_language
                rFrmLanguage.Location = New Point(129, 101)
                rFrmLanguage.ShowDialog()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Marks Enter as handled, so the key that KeyDown already turned into a Tab is not also typed
    ''' into the newly focused control.
    ''' </summary>
    Private Sub Frm_showanalysis_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
End Class
