' Lets the user print or design service card reports from the keyboard or the toolbar, using
' criteria entered on the form. The key handler and the toolbar buttons both call PrintData.
' PrintData picks a report file and row source from the selected tab and radio button, builds a
' parameterised query over the card, visit and technician tables, fills a DataSet, then previews
' the report or opens it in the designer. SqlParam gives each value its marker and records it in
' order, so the markers and the parameter list stay aligned. The work runs through the shared
' myConn and myAdapter fields, whose provider type is chosen by myDatabasetype.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Partial Public Class Frm_repservicecard
    Inherits System.Windows.Forms.Form


#Region "KEY DOWN"
    ''' <summary>
    ''' Enter and Down arrow both send Tab, so the criteria fields can be stepped through from the
    ''' keyboard; Up sends Shift+Tab to go back one field.
    ''' </summary>
    Private Sub Frm_repservicecard_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
           
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()

        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")

        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")

        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()

        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name  ' Form Name
            Dim MyCall As New Frm_language()
            MyCall.Location = New Point(129, 101)
            MyCall.ShowDialog()
        End If

    End Sub
#End Region

#Region "KEY PRESS"
    Private Sub Frm_repservicecard_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress

        ' KeyDown has already turned Enter into a Tab, so the Return character is marked handled
        ' here and never reaches the focused control.
        If e.KeyChar = ChrW(Keys.Return) Then e.Handled = True
    End Sub
#End Region

#Region "PRINT"
    ''' <summary>
    ''' The toolbar buttons do the same as F5 (preview) and F6 (designer).
    ''' </summary>
    Private Sub ToolStripPrint_Click(sender As Object, e As EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(sender As Object, e As EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' Builds the report chosen by the tab and radio button from the service cards
    ''' (Servicecardhead), their visits (Servicecarddetail) and the technicians of each visit
    ''' (Servicecardperson). The criteria are the ones the radio button's handler shows: dates, an
    ''' "as at" date, card status, pay type, tax type, a code range or the year. "P" shows the
    ''' report; any other value opens the designer.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Preview needs mCanprint and every other mode needs mCandesign; a value of "N" stops the
        ' call silently.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' mSource: H = cards, D = visits with their card, P = visits with their card and
        ' technicians. mDay is the date the dates or the year apply to, mStatus the visit status
        ' (Y = serviced, N = not yet) and mCode the column of the code range.
        Dim mReportfile As String = "", mSource As String = "H", mDay As String = "Begincontract", mStatus As String = "", mCode As String = ""
        ' Each checked button overrides the defaults above, and any value it doesn't set keeps its
        ' default. For example, RadioButton006 gives visit rows (D) filtered on Dayappoint with
        ' status not yet serviced, while RadioButton001 keeps card rows filtered on Begincontract.
        If TabControl.SelectedIndex = 0 Then
            If RadioButton001.Checked Then mReportfile = "Rep_servicecardbyday"
            If RadioButton002.Checked Then mReportfile = "Rep_servicecardbypaytype"
            If RadioButton003.Checked Then mReportfile = "Rep_servicecardbyarcode" : mCode = "Arcode"
            If RadioButton004.Checked Then mReportfile = "Rep_servicecardbycardno" : mCode = "Servicecardhead.Cardno"
            If RadioButton005.Checked Then mReportfile = "Rep_servicecardbytaxtype"
            If RadioButton006.Checked Then mReportfile = "Rep_servicecardremainbyday" : mSource = "D" : mDay = "Dayappoint" : mStatus = "N"
            If RadioButton007.Checked Then mReportfile = "Rep_servicecardremainbyarcode" : mSource = "D" : mDay = "Dayappoint" : mStatus = "N" : mCode = "Arcode"
            If RadioButton008.Checked Then mReportfile = "Rep_servicecardremainbypaytype" : mSource = "D" : mDay = "Dayappoint" : mStatus = "N"
            If RadioButton009.Checked Then mReportfile = "Rep_servicecardremainbyperson" : mSource = "P" : mDay = "Dayappoint" : mStatus = "N" : mCode = "Personcode"
            If RadioButton010.Checked Then mReportfile = "Rep_servicecardcommitionbyday" : mSource = "P" : mDay = "Dayservice" : mStatus = "Y"
            If RadioButton011.Checked Then mReportfile = "Rep_servicecardcommitionbyperson" : mSource = "P" : mDay = "Dayservice" : mStatus = "Y" : mCode = "Personcode"
            If RadioButton012.Checked Then mReportfile = "Rep_servicecardendbyday" : mDay = "Endcontract"
            If RadioButton013.Checked Then mReportfile = "Rep_servicecardendbyarcode" : mDay = "Endcontract" : mCode = "Arcode"
            If RadioButton014.Checked Then mReportfile = "Rep_servicecardservicebyday" : mSource = "D" : mDay = "Dayservice" : mStatus = "Y"
            If RadioButton015.Checked Then mReportfile = "Rep_servicecardservicebyarcode" : mSource = "D" : mDay = "Dayservice" : mStatus = "Y" : mCode = "Arcode"
            If RadioButton016.Checked Then mReportfile = "Rep_servicecardservicebypaytype" : mSource = "D" : mDay = "Dayservice" : mStatus = "Y"
            If RadioButton017.Checked Then mReportfile = "Rep_servicecardservicebyperson" : mSource = "P" : mDay = "Dayservice" : mStatus = "Y" : mCode = "Personcode"
        ElseIf TabControl.SelectedIndex = 1 Then
            ' On this tab every report reads visit rows, but the date filter stays on
            ' Begincontract because mDay is never changed here.
            mSource = "D"
            If RadioButton101.Checked Then mReportfile = "Rep_servicecarddetailbyday"
            If RadioButton102.Checked Then mReportfile = "Rep_servicecarddetailbypaytype"
            If RadioButton103.Checked Then mReportfile = "Rep_servicecarddetailbycardno" : mCode = "Servicecardhead.Cardno"
            If RadioButton104.Checked Then mReportfile = "Rep_servicecarddetailbyarcode" : mCode = "Arcode"
            If RadioButton105.Checked Then mReportfile = "Rep_servicecarddetailbytaxtype"
        Else
            If RadioButton201.Checked Then mReportfile = "Rep_servicecardanalysisbyyear"
            If RadioButton202.Checked Then mReportfile = "Rep_servicecardanalysisbypaytype" : mSource = "D" : mDay = "Dayservice" : mStatus = "Y"
            If RadioButton203.Checked Then mReportfile = "Rep_servicecardanalysisbyarcode" : mSource = "D" : mDay = "Dayservice" : mStatus = "Y" : mCode = "Arcode"
            If RadioButton204.Checked Then mReportfile = "Rep_servicecardanalysisbytaxtype"
            If RadioButton205.Checked Then mReportfile = "Rep_servicecardanalysisbyperson" : mSource = "P" : mDay = "Dayservice" : mStatus = "Y" : mCode = "Personcode"
            If RadioButton206.Checked Then mReportfile = "Rep_servicecardanalysisend" : mDay = "Endcontract"
            If RadioButton207.Checked Then mReportfile = "Rep_servicecardanalysisbyarcodetop" : mSource = "D" : mDay = "Dayservice" : mStatus = "Y"
        End If
        ' If no radio button is checked, no report file is set and nothing happens.
        If mReportfile.Length = 0 Then Exit Sub

        ' A new connection object of the provider type is created on each call; any other
        ' myDatabasetype value leaves myConn as it was.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mTable As String
        Dim mSql As String
        ' mTable names the DataTable that Fill creates, and the row count check below reads that
        ' same table.
        If mSource = "H" Then
            mTable = "Servicecardhead"
            mSql = "Select * From Servicecardhead "
        Else
            mSql = "Select Servicecarddetail.*,Arcode,Artitle,Arname,Begincontract,Endcontract,Servicepaytype,Taxtype,Totalamount,Cardstatus"
            If mSource = "D" Then
                mTable = "Servicecarddetail"
                mSql &= " From Servicecarddetail Inner Join Servicecardhead On Servicecarddetail.Cardno=Servicecardhead.Cardno "
            Else
                mTable = "Servicecardperson"
                ' Technician rows are joined on both card number and item, so a visit with two
                ' technicians gives two rows. Because the join is inner, a visit with no
                ' technicians is left out.
                mSql &= ",Personcode,Personname,Labor,Commition From (Servicecarddetail Inner Join Servicecardhead On Servicecarddetail.Cardno=Servicecardhead.Cardno)"
                mSql &= " Inner Join Servicecardperson On (Servicecardperson.Cardno=Servicecarddetail.Cardno And Servicecardperson.Items=Servicecarddetail.Items) "
            End If
        End If

        ' Every value is bound as a parameter, in the order of its marker: OleDb binds "?" by
        ' position.
        Dim mValues As New List(Of Object)
        ' "1=1" lets every criterion be appended as " And ..." whether or not one came before it.
        Dim mWhere As String = " Where 1=1 "
        Dim mCondition As String = ""
        Dim mBegin, mEnd As Date
        Dim mFrom, mTo As String
        If TabControl.SelectedIndex = 0 Then
            mBegin = TxtBeginday.DateTime.Date : mEnd = TxtEndday.DateTime.Date
            If TxtEndday.Visible Then
                ' The end date is moved to the next day and compared with <, so times on the last
                ' day are still included. For example, 1 Jan to 31 Jan becomes >= 1 Jan and < 1
                ' Feb.
                mWhere &= " And " & mDay & " >= " & SqlParam(mValues, mBegin) & " And " & mDay & " < " & SqlParam(mValues, mEnd.AddDays(1))
                mCondition &= LbBeginday.Text & ": " & TxtBeginday.Text & " " & LbEndday.Text & ": " & TxtEndday.Text & " "
            ElseIf TxtBeginday.Visible Then
                mWhere &= " And " & mDay & " < " & SqlParam(mValues, mBegin.AddDays(1))
                mCondition &= LbNDay.Text & ": " & TxtBeginday.Text & " "
            End If
            If ComboCardstatus.Visible Then
                ' Only the first character of the combo text is compared, so each item's text must
                ' start with the stored code.
                mWhere &= " And Cardstatus = " & SqlParam(mValues, Mid(ComboCardstatus.Text, 1, 1))
                mCondition &= LbCardstatus.Text & ": " & ComboCardstatus.Text & " "
            End If
            If ComboServicepaytype.Visible Then
                mWhere &= " And Servicepaytype = " & SqlParam(mValues, Mid(ComboServicepaytype.Text, 1, 1))
                mCondition &= LbServicepaytype.Text & ": " & ComboServicepaytype.Text & " "
            End If
            If ComboTaxtype.Visible Then
                mWhere &= " And Taxtype = " & SqlParam(mValues, Mid(ComboTaxtype.Text, 1, 1))
                mCondition &= LbTaxtype.Text & ": " & ComboTaxtype.Text & " "
            End If
            ' The code range values are read whether or not their boxes are shown; the condition
            ' text only mentions them when they are visible.
            mFrom = TxtMultibegin.Text : mTo = TxtMultiend.Text
            If TxtMultibegin.Visible Then mCondition &= LbCodebegin.Text & ": " & mFrom & " " & LbCodeend.Text & ": " & mTo
        ElseIf TabControl.SelectedIndex = 1 Then
            mBegin = TxtBeginday2.DateTime.Date : mEnd = TxtEndday2.DateTime.Date
            If TxtEndday2.Visible Then
                mWhere &= " And " & mDay & " >= " & SqlParam(mValues, mBegin) & " And " & mDay & " < " & SqlParam(mValues, mEnd.AddDays(1))
                mCondition &= LbBeginday2.Text & ": " & TxtBeginday2.Text & " " & LbEndday2.Text & ": " & TxtEndday2.Text & " "
            End If
            If ComboCardstatus2.Visible Then
                mWhere &= " And Cardstatus = " & SqlParam(mValues, Mid(ComboCardstatus2.Text, 1, 1))
                mCondition &= LbCardstatus2.Text & ": " & ComboCardstatus2.Text & " "
            End If
            If ComboServicepaytype2.Visible Then
                mWhere &= " And Servicepaytype = " & SqlParam(mValues, Mid(ComboServicepaytype2.Text, 1, 1))
                mCondition &= LbServicepaytype2.Text & ": " & ComboServicepaytype2.Text & " "
            End If
            If ComboTaxtype2.Visible Then
                mWhere &= " And Taxtype = " & SqlParam(mValues, Mid(ComboTaxtype2.Text, 1, 1))
                mCondition &= LbTaxtype2.Text & ": " & ComboTaxtype2.Text & " "
            End If
            mFrom = TxtMultibegin2.Text : mTo = TxtMultiend2.Text
            If TxtMultibegin2.Visible Then mCondition &= LbCodebegin2.Text & ": " & mFrom & " " & LbCodeend2.Text & ": " & mTo
        Else
            ' The year is typed in the Buddhist era (Gregorian + 543), as ClearText fills it.
            Dim mYear As Integer = CInt(Val(TxtYear.Text))
            ' Years above 2500 are taken as Buddhist era, so 2567 becomes 2024; smaller values are
            ' used as Gregorian. Val gives 0 for text that is not a number.
            If mYear > 2500 Then mYear -= 543
            mBegin = New Date(mYear, 1, 1)
            ' The filter covers the whole year: for 2024, it is >= 1 Jan 2024 and < 1 Jan 2025.
            mWhere &= " And " & mDay & " >= " & SqlParam(mValues, mBegin) & " And " & mDay & " < " & SqlParam(mValues, mBegin.AddYears(1))
            mCondition &= LbYear.Text & ": " & TxtYear.Text & " "
            ' The first combo item adds no status filter, yet its text still appears in the
            ' printed condition.
            If ComboCardstatus3.Visible And ComboCardstatus3.SelectedIndex > 0 Then
                mWhere &= " And Cardstatus = " & SqlParam(mValues, Mid(ComboCardstatus3.Text, 1, 1))
            End If
            If ComboCardstatus3.Visible Then mCondition &= LbCardstatus3.Text & ": " & ComboCardstatus3.Text & " "
            ' This tab has a single code box, so mTo is empty and the range step below turns it
            ' into an exact match.
            mFrom = Trim(TxtCode.Text) : mTo = ""
            If TxtCode.Visible Then mCondition &= If(LbArcode.Visible, LbArcode.Text, LbPersoncode.Text) & ": " & mFrom
        End If
        ' Under SQL's null rules, "<> 'Y'" also leaves out visits whose Status is null.
        If mStatus = "Y" Then mWhere &= " And Status = 'Y' "
        If mStatus = "N" Then mWhere &= " And Status <> 'Y' "
        ' The code range works as in the other reports: both ends give a range, one end alone an
        ' exact code, and none no filter.
        If mCode.Length > 0 Then
            ' For example, A001 to A050 gives a Between filter. Only A010 in either box gives =
            ' A010, because joining the two strings yields whichever end is filled.
            If mFrom <> "" And mTo <> "" Then
                mWhere &= " And " & mCode & " Between " & SqlParam(mValues, mFrom) & " And " & SqlParam(mValues, mTo)
            ElseIf mFrom <> "" Or mTo <> "" Then
                mWhere &= " And " & mCode & " = " & SqlParam(mValues, mFrom & mTo)
            End If
        End If
        ' The code column sorts first so the report can group by it. For RadioButton007 the result
        ' is "Order By Arcode,Servicecarddetail.Cardno,Servicecarddetail.Items".
        mSql &= mWhere & " Order By " & If(mCode.Length > 0, mCode & ",", "") & If(mSource = "H", "Servicecardhead.Cardno", "Servicecarddetail.Cardno,Servicecarddetail.Items")

        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mDs As DataSet
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' The connection is closed before its string is set, because ADO.NET doesn't allow
                ' ConnectionString to change while a connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            ' Parameters are added in the order of mValues. SQL Server and MySQL match the names
            ' @p0, @p1, and so on; OleDb ignores the names and binds by position.
            For i As Integer = 0 To mValues.Count - 1
                myAdapter.SelectCommand.Parameters.AddWithValue("@p" & i, mValues(i))
            Next
            mDs = New DataSet
            myAdapter.Fill(mDs, mTable)

            ' An empty result only stops a preview; the designer still opens with no rows so the
            ' layout can be edited.
            If mChkprintdata = "P" Then
                If mDs.Tables(mTable).Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            With mReport
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                ' The .mrt file is loaded from myReportPath and compiled before its variables are
                ' set by name.
                .Load(myReportPath & "\" & mReportfile & ".mrt")
                .Compile()
                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName
                ' ShowCondition carries the label and value text built above, so the printed
                ' report states the criteria it was run with.
                .Item("ShowCondition") = mCondition
                .RegData(mDs)
                If mChkprintdata = "P" Then
                    .Show()
                Else
                    .Design()
                End If
            End With
            ' The Finally block closes the connection again, and it also runs after the early Exit
            ' Sub for an empty result.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds mValue to mValues and returns its marker: "?" for OleDb, "@p0", "@p1", ... otherwise.
    ''' </summary>
    Private Function SqlParam(ByVal mValues As List(Of Object), ByVal mValue As Object) As String
        ' The marker index is taken after the value is added, so the first value gets @p0, which
        ' is the same name the loop in PrintData gives it.
        mValues.Add(mValue)
        If myDatabasetype = 0 Then Return "?"
        Return "@p" & (mValues.Count - 1)
    End Function
#End Region

End Class
