' Fills the service-card detail grid with a schedule of appointment rows, either weekly on a
' chosen weekday or monthly on a chosen day of the month. The form's text fields give the range of
' months, the weekday or day, and the contract end date, and the pay-type combo sets each row's
' money fields. Mode "N" rebinds the detail and person grids to fresh tables and builds the
' schedule from the begin month. Mode "Y" reads the last existing grid row and appends rows after
' it up to the same end limit. A shared connection and adapter, chosen by the database type, are
' opened and closed around the work.
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports DevComponents.DotNetBar
Imports DevExpress.XtraCharts
Imports DevExpress.Utils.HtmlFormatting
Imports DevExpress.Utils.HtmlTags

Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mChkCalc picks the mode: "N" rebuilds the grids from scratch, "Y" appends after the last
    ''' row, and any other value only opens and closes the connection. TxtCondition picks the
    ''' rhythm: "1" is weekly and "2" is monthly. Rows are written through GridView's focused row,
    ''' so the grid and its bound table change as a side effect.
    ''' </summary>
    Private Sub CalcCard(ByVal mChkCalc As String)

        ' myDatabasetype 0 means OleDb, 1 means SQL Server and 2 means MySQL. Any other value
        ' leaves myConn and myCmd as they were, so the later calls use whatever objects those
        ' shared fields already hold.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        '=======================================
        Dim mSQL As String
        Dim ds As DataSet
        mSQL = ""

        Try
            With myConn
                ' The connection string can only be changed while the connection is closed, so an
                ' open shared connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The check runs after Open, so this early exit must close the connection itself. An
            ' empty condition is rejected here. A non-empty value other than "1" or "2" in mode
            ' "N" still rebinds both grids but adds no rows.
            If TxtCondition.Text = "" Then
                MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            If mChkCalc = "N" Then
                ' The filter uses a fixed literal card number. The grid is therefore bound to a
                ' new table with the Servicecarddetail columns, holding only rows whose Cardno
                ' equals that literal. Appointment rows are then added to it.
                mSQL = "Select * From Servicecarddetail Where Cardno='" & "XXXXBlankXXXX" & "' "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select

                ds = New DataSet

                myAdapter.Fill(ds, "Servicecarddetail")
                GridControl.DataSource = ds.Tables("Servicecarddetail")

                mSQL = "Select * From Servicecardperson Where Cardno='" & "XXXXBlankXXXX" & "' "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select

                ds = New DataSet
                ' The same person query fills two separate DataSets. The grid is bound to ds,
                ' while the shared myDsPerson keeps its own copy, so edits in the person grid do
                ' not show up in myDsPerson.
                myDsPerson = New DataSet

                myAdapter.Fill(ds, "Servicecardperson")
                myAdapter.Fill(myDsPerson, "Servicecardperson")
                GridControlPerson.DataSource = ds.Tables("Servicecardperson")

                '----------รายวัน--------------
                If TxtCondition.Text = "1" Then '/Each Day  1=รายวัน

                    ' In weekly mode TxtDate holds a weekday number matching Weekday with
                    ' FirstDayOfWeek.Monday, where Monday is 1 and Sunday is 7. If the text is not
                    ' numeric, CInt throws and the Catch block reports the error.
                    Dim mDay As Integer = CInt(TxtDate.Text)
                    Dim mBegDate, mEndDate, mVisitDate, mLastDate As Date, mSpan As Integer = 0
                    ' CDate parses with the current culture, so these "day/month/year" strings are
                    ' read day first only where the culture's date order is day-month-year.
                    mBegDate = CDate("01" & "/" & TxtBeginmonth.Text & "/" & TxtBeginyear.Text)
                    mEndDate = CDate("01" & "/" & TxtEndmonth.Text & "/" & TxtEndyear.Text)
                    Dim mTot As Integer = 0
                    Dim mStr_Endmonth As String = ""
                    Dim mDate_Endmonth As Date

                    ' The loop limit is the last day of the end month, cut back to the contract
                    ' end date when that comes earlier.
                    mStr_Endmonth = DateTime.DaysInMonth(Year(mEndDate), Month(mEndDate)) &
                               "/" & CStr(Month(mEndDate)) & "/" & CStr(Year(mEndDate))
                    mDate_Endmonth = CDate(mStr_Endmonth)
                    If mDate_Endmonth > TxtEndcontract.DateTime.Date Then
                        mDate_Endmonth = TxtEndcontract.DateTime.Date
                    End If


                    ' mSpan is the number of days from the 1st of the begin month forward to the
                    ' chosen weekday, always 0 to 6. For example, if the 1st is a Wednesday (3)
                    ' and Monday (1) is chosen, 1-3 = -2, and adding 7 gives 5, so the first visit
                    ' is five days later, a Monday.
                    If mDay - Weekday(mBegDate, FirstDayOfWeek.Monday) < 0 Then
                        mSpan = mDay - Weekday(mBegDate, FirstDayOfWeek.Monday) + 7
                    Else
                        mSpan = mDay - Weekday(mBegDate, FirstDayOfWeek.Monday)
                    End If

                    mVisitDate = DateAdd(DateInterval.Day, mSpan, mBegDate)

                    ' Each pass adds one row and steps seven days, so every row falls on the same
                    ' weekday. When the first aligned date is already past the limit, no rows are
                    ' added.
                    While mVisitDate <= mDate_Endmonth
                        mTot = mTot + 1
                        ' AddNewRow focuses the new row, so the following SetFocusedRowCellValue
                        ' calls fill that row.
                        GridView.AddNewRow()

                        GridView.SetFocusedRowCellValue(GridView.Columns("Items"), mTot)
                        GridView.SetFocusedRowCellValue(GridView.Columns("Dayappoint"), mVisitDate)
                        GridView.SetFocusedRowCellValue(GridView.Columns("Description"), "")

                        ' Index 0 charges TxtTotalamount only on the first row and marks the rest
                        ' "N" with 0. Index 1 puts the full amount, marked "Y", on every row.
                        ' Index 2 zeroes every row. Any other index leaves Moneytype and
                        ' Servicemoney unset.
                        If ComboServicepaytype.SelectedIndex = 0 Then '===รายงวด
                            If mTot = 1 Then
                                GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "Y")
                                GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"),
                                    TxtTotalamount.Value) 'เงินรอบแรก
                            Else
                                GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "N")
                                GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"), 0.00)
                            End If

                        ElseIf ComboServicepaytype.SelectedIndex = 1 Then '===ชำระเงินครั้งเดียว
                            GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "Y")
                            GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"),
                                TxtTotalamount.Value) 'เงินรอบแรก

                        ElseIf ComboServicepaytype.SelectedIndex = 2 Then '==ให้บริการฟรี
                            GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "N")
                            GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"), 0.00)
                        End If

                        GridView.SetFocusedRowCellValue(GridView.Columns("Refsaleno"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Status"), "N")
                        mVisitDate = DateAdd(DateInterval.Day, 7, mVisitDate)
                    End While
                    '------------------------
                ElseIf TxtCondition.Text = "2" Then 'เดือน  2=รายเดือน

                    ' In monthly mode TxtDate is a day of the month. When that day is larger than
                    ' a month's length, the month's last day is used instead.
                    Dim mDay As Integer = CInt(TxtDate.Text) 'เลือกทุกวันที่
                    Dim mBegDate, mEndDate, mVisitDate, mtmp, mLastDate As Date, mSpan As Integer = 0
                    mBegDate = CDate("01" & "/" & TxtBeginmonth.Text & "/" & TxtBeginyear.Text)

                    ' The first visit is clamped within the begin month. For example, day 31 in a
                    ' 30-day month becomes the 30th.
                    If mDay > DateTime.DaysInMonth(Year(mBegDate), Month(mBegDate)) Then
                        mBegDate = CDate(DateTime.DaysInMonth(Year(mBegDate), Month(mBegDate)) & "/" &
                                       TxtBeginmonth.Text & "/" & TxtBeginyear.Text)
                    Else
                        mBegDate = CDate(CStr(mDay) & "/" &
                                       TxtBeginmonth.Text & "/" & TxtBeginyear.Text)
                    End If
                    mEndDate = CDate("01" & "/" & TxtEndmonth.Text & "/" & TxtEndyear.Text)
                    Dim mTot As Integer = 0

                    Dim mStr_Endmonth As String = ""
                    Dim mDate_Endmonth As Date
                    mStr_Endmonth = DateTime.DaysInMonth(Year(mEndDate), Month(mEndDate)) & "/" & CStr(Month(mEndDate)) & "/" &
                                    CStr(Year(mEndDate)) 'วันที่ปลายเดือน
                    mDate_Endmonth = CDate(mStr_Endmonth)

                    If mDate_Endmonth > TxtEndcontract.DateTime.Date Then
                        mDate_Endmonth = TxtEndcontract.DateTime.Date
                    End If

                    mVisitDate = mBegDate
                    Do While mVisitDate <= mDate_Endmonth

                        ' Each date is re-clamped to the chosen day because DateAdd by a month
                        ' keeps a shortened day. For example, with day 31, a 29-day February gives
                        ' the 29th, adding a month gives the 29th of March, and this step restores
                        ' it to the 31st.
                        If mDay > DateTime.DaysInMonth(Year(mVisitDate), Month(mVisitDate)) Then
                            mVisitDate = CDate(DateTime.DaysInMonth(Year(mVisitDate), Month(mVisitDate)) & "/" & CStr(Month(mVisitDate)) & "/" & CStr(Year(mVisitDate)))
                        Else
                            mVisitDate = CDate(CStr(mDay) & "/" & CStr(Month(mVisitDate)) & "/" & CStr(Year(mVisitDate)))
                        End If
                        ' The While test runs before clamping, and clamping can move the date past
                        ' the limit. For example, with day 31 and a limit of the 30th of March,
                        ' the 29th passes the test but becomes the 31st, so the loop exits here.
                        If mVisitDate > mDate_Endmonth Then Exit Do

                        mTot = mTot + 1

                        GridView.AddNewRow()
                        GridView.SetFocusedRowCellValue(GridView.Columns("Items"), mTot)
                        GridView.SetFocusedRowCellValue(GridView.Columns("Dayappoint"), mVisitDate)
                        GridView.SetFocusedRowCellValue(GridView.Columns("Description"), "")

                        If ComboServicepaytype.SelectedIndex = 0 Then '===รายงวด
                            If mTot = 1 Then
                                GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "Y")
                                GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"), TxtTotalamount.Value) 'เงินรอบแรก
                            Else
                                GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "N")
                                GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"), 0.00)
                            End If

                        ElseIf ComboServicepaytype.SelectedIndex = 1 Then '===ชำระเงินครั้งเดียว
                            GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "Y")
                            GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"), TxtTotalamount.Value) 'เงินรอบแรก

                        ElseIf ComboServicepaytype.SelectedIndex = 2 Then '==ให้บริการฟรี
                            GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "N")
                            GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"), 0.00)
                        End If

                        GridView.SetFocusedRowCellValue(GridView.Columns("Refsaleno"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Status"), "N")
                        ' The month step runs from the clamped date. The next pass then resets the
                        ' day to mDay or to that month's last day.
                        mVisitDate = DateAdd(DateInterval.Month, 1, mVisitDate)

                    Loop
                End If

            Else '--------คำนวณต่อท้ายจนถึงจบดาต้าเดิม---------
                Dim mRowsHandle As Integer

                ' Appending continues from the grid's last row. Its Items and Dayappoint values
                ' must be present and convertible, otherwise CInt or CDate throws into the Catch
                ' block.
                If mChkCalc = "Y" Then '----Calc-----
                    mRowsHandle = GridView.FocusedRowHandle
                    ' MoveLast focuses the last row, so the GetFocusedRowCellValue reads below
                    ' take the last item number and appointment date.
                    GridView.MoveLast()
                    If TxtCondition.Text = "1" Then '/Each Day  1=รายวัน
                        Dim mDay As Integer = CInt(TxtDate.Text)
                        Dim mBegDate, mEndDate, mVisitDate, mLastDate As Date, mSpan As Integer = 0
                        mBegDate = CDate("01" & "/" & TxtBeginmonth.Text & "/" & TxtBeginyear.Text)
                        mEndDate = CDate("01" & "/" & TxtEndmonth.Text & "/" & TxtEndyear.Text)

                        Dim mTot As Integer
                        Dim mStr_Endmonth As String = ""
                        Dim mDate_Endmonth As Date
                        mTot = CInt(GridView.GetFocusedRowCellValue("Items"))
                        mLastDate = CDate(GridView.GetFocusedRowCellValue("Dayappoint"))

                        ' The last appointment date is first moved forward 0 to 6 days onto the
                        ' chosen weekday, then one week is added. For example, a last date on a
                        ' Friday (5) with Monday (1) chosen gives 1-5+7 = 3 days to Monday, and
                        ' the next visit is the Monday after that.
                        If mDay - Weekday(mLastDate, FirstDayOfWeek.Monday) < 0 Then
                            mSpan = mDay - Weekday(mLastDate, FirstDayOfWeek.Monday) + 7
                        Else
                            mSpan = mDay - Weekday(mLastDate, FirstDayOfWeek.Monday)
                        End If
                        mLastDate = DateAdd(DateInterval.Day, mSpan, mLastDate)
                        mVisitDate = DateAdd(DateInterval.Day, 7, mLastDate)

                        ' A begin month later than the next weekly date moves the start to the
                        ' chosen weekday on or after the 1st of that month.
                        If mBegDate > mVisitDate Then
                            ' (mDay - weekday + 7) Mod 7 gives the same 0 to 6 forward span as the
                            ' If block above, written as one expression. For example, a 1st
                            ' falling on Wednesday (3) with Monday (1) chosen gives (1-3+7) Mod 7
                            ' = 5.
                            mVisitDate = DateAdd(DateInterval.Day, (mDay - Weekday(mBegDate, FirstDayOfWeek.Monday) + 7) Mod 7, mBegDate)
                        End If

                        mStr_Endmonth = DateTime.DaysInMonth(Year(mEndDate), Month(mEndDate)) & "/" & CStr(Month(mEndDate)) & "/" &
                                        CStr(Year(mEndDate)) 'วันที่ปลายเดือน
                        mDate_Endmonth = CDate(mStr_Endmonth)

                        If mDate_Endmonth > TxtEndcontract.DateTime.Date Then
                            mDate_Endmonth = TxtEndcontract.DateTime.Date
                        End If

                        Dim mTotn As Integer
                        ' Numbering continues from the last row's Items value, so if the grid ends
                        ' at item 8, the first appended row is 9.
                        mTotn = mTot

                        While mVisitDate <= mDate_Endmonth

                            mTotn = mTotn + 1

                            GridView.AddNewRow()

                            GridView.SetFocusedRowCellValue(GridView.Columns("Items"), mTotn)
                            GridView.SetFocusedRowCellValue(GridView.Columns("Dayappoint"), mVisitDate)
                            GridView.SetFocusedRowCellValue(GridView.Columns("Description"), "")

                            If ComboServicepaytype.SelectedIndex = 0 Then '===รายงวด
                                ' For per-instalment payment, only the first appended row (mTot +
                                ' 1) carries the amount. Rows already in the grid keep their
                                ' values.
                                If mTotn = mTot + 1 Then
                                    GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "Y")
                                    GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"),
                                        TxtTotalamount.Value) 'เงินรอบแรก
                                Else
                                    GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "N")
                                    GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"), 0.00)
                                End If

                            ElseIf ComboServicepaytype.SelectedIndex = 1 Then '===ชำระเงินครั้งเดียว
                                GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "Y")
                                GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"),
                                    TxtTotalamount.Value) 'เงินรอบแรก

                            ElseIf ComboServicepaytype.SelectedIndex = 2 Then '==ให้บริการฟรี
                                GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "N")
                                GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"), 0.00)
                            End If

                            GridView.SetFocusedRowCellValue(GridView.Columns("Refsaleno"), "")
                            GridView.SetFocusedRowCellValue(GridView.Columns("Status"), "N")
                            mVisitDate = DateAdd(DateInterval.Day, 7, mVisitDate)

                        End While
                        '------------------------
                    ElseIf TxtCondition.Text = "2" Then 'เดือน  2=รายเดือน

                        ' The monthly branch focuses the last row again before reading it, so it
                        ' takes the same values as the weekly branch would.
                        mRowsHandle = GridView.FocusedRowHandle
                        GridView.MoveLast()

                        Dim mDay As Integer = CInt(TxtDate.Text) 'เลือกทุกวันที่
                        Dim mBegDate, mEndDate, mVisitDate, mtmp, mLastDate As Date
                        Dim mSpan As Integer = 0
                        Dim mTot As Integer
                        mTot = CInt(GridView.GetFocusedRowCellValue("Items"))
                        mLastDate = CDate(GridView.GetFocusedRowCellValue("Dayappoint"))

                        mBegDate = CDate("01" & "/" & TxtBeginmonth.Text & "/" & TxtBeginyear.Text)
                        If mDay > DateTime.DaysInMonth(Year(mBegDate), Month(mBegDate)) Then
                            mBegDate = CDate(DateTime.DaysInMonth(Year(mBegDate), Month(mBegDate)) & "/" &
                                           TxtBeginmonth.Text & "/" & TxtBeginyear.Text)
                        Else
                            mBegDate = CDate(CStr(mDay) & "/" & TxtBeginmonth.Text & "/" &
                                           TxtBeginyear.Text)
                        End If

                        mEndDate = CDate("01" & "/" & TxtEndmonth.Text & "/" & TxtEndyear.Text)
                        Dim mStr_Endmonth As String = ""
                        Dim mDate_Endmonth As Date

                        ' If the clamped begin date is later than the last appointment, the
                        ' schedule restarts there. Otherwise it continues one month after the last
                        ' appointment. For example, a last date on the 15th with day 20 chosen
                        ' gives the 15th of the next month, which the loop then moves to the 20th.
                        If mBegDate > mLastDate Then
                            mVisitDate = mBegDate
                        Else
                            mVisitDate = DateAdd(DateInterval.Month, 1, mLastDate)
                        End If
                        mStr_Endmonth = DateTime.DaysInMonth(Year(mEndDate), Month(mEndDate)) & "/" & CStr(Month(mEndDate)) & "/" &
                                        CStr(Year(mEndDate)) 'วันที่ปลายเดือน
                        mDate_Endmonth = CDate(mStr_Endmonth)
                        If mDate_Endmonth > TxtEndcontract.DateTime.Date Then
                            mDate_Endmonth = TxtEndcontract.DateTime.Date
                        End If

                        Dim mTotn As Integer = mTot
                        While mVisitDate <= mDate_Endmonth
                            ' As in the rebuild loop, each date is reset to the chosen day, or to
                            ' the month's last day, before the limit is checked again.
                            If mDay > DateTime.DaysInMonth(Year(mVisitDate), Month(mVisitDate)) Then
                                mVisitDate = CDate(DateTime.DaysInMonth(Year(mVisitDate), Month(mVisitDate)) & "/" & CStr(Month(mVisitDate)) & "/" & CStr(Year(mVisitDate)))
                            Else
                                mVisitDate = CDate(CStr(mDay) & "/" & CStr(Month(mVisitDate)) & "/" & CStr(Year(mVisitDate)))
                            End If
                            ' Clamping can push the date past the limit after the While test has
                            ' passed, so this exit keeps out a row beyond the contract or end
                            ' month.
                            If mVisitDate > mDate_Endmonth Then Exit While

                            mTotn = mTotn + 1
                            GridView.AddNewRow()

                            GridView.SetFocusedRowCellValue(GridView.Columns("Items"), mTotn)
                            GridView.SetFocusedRowCellValue(GridView.Columns("Dayappoint"), mVisitDate)
                            GridView.SetFocusedRowCellValue(GridView.Columns("Description"), "")

                            If ComboServicepaytype.SelectedIndex = 0 Then '===รายงวด
                                If mTotn = mTot + 1 Then
                                    GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "Y")
                                    GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"),
                                        TxtTotalamount.Value) 'เงินรอบแรก
                                Else
                                    GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "N")
                                    GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"), 0.00)
                                End If

                            ElseIf ComboServicepaytype.SelectedIndex = 1 Then '===ชำระเงินครั้งเดียว
                                GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "Y")
                                GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"),
                                    TxtTotalamount.Value) 'เงินรอบแรก

                            ElseIf ComboServicepaytype.SelectedIndex = 2 Then '==ให้บริการฟรี
                                GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "N")
                                GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"), 0.00)
                            End If

                            GridView.SetFocusedRowCellValue(GridView.Columns("Refsaleno"), "")
                            GridView.SetFocusedRowCellValue(GridView.Columns("Status"), "N")
                            mVisitDate = DateAdd(DateInterval.Month, 1, mVisitDate)
                        End While
                    End If

                End If

            End If

            ' The connection is only used to load the two empty tables in mode "N". The rows added
            ' to the grid are not saved here.
            myConn.Close()

        Catch ex As Exception
            ' Any failure, such as a bad date string, non-numeric text or a database error, is
            ' shown with mErrorMsg as a prefix. The connection is then closed, and rows added
            ' before the failure stay in the grid.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub


End Class
