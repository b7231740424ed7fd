' Prints or opens the designer for stock-adjustment reports read from View_adjust, filtered by a
' date range and, depending on the chosen radio button, by person, car, job or cause code. On load
' the form applies texts from its language file, reads the Permission row for the current user and
' form to switch off print or design, and resets the inputs. The radio buttons decide which filter
' controls are visible, and BtnSeek1 fills TxtCode1 from a search dialog through the shared
' myFormParameterStrA. PrintData opens the shared myConn for the provider chosen by myDatabasetype
' and fills a DataSet table named View_adjust through myAdapter. It then loads and compiles the
' matching .mrt template, sets its Companyname, Printname and Condition variables, and shows or
' designs it.
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

Public Class Frm_repadjust
    ''' <summary>
    ''' Print and design flags start as "Y", so both stay allowed when no Permission row exists;
    ''' CleckPermission replaces them with the upper-cased column values.
    ''' </summary>
    Dim mCanopen As String = "Y", mCanprint As String = "Y", mCandesign As String = "Y", mFormtext As String = "", mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Default message texts. SetLanguage replaces them from MSG lines keyed ERR, WAN1, WAN2, NFD
    ''' and DUP.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Enter and Down send Tab and Up sends Shift+Tab, so the arrow keys move focus between fields.
    ''' F4 clears, F5 prints, F6 opens the designer, F9 closes and F12 swaps the title through
    ''' SwitchMode.
    ''' </summary>
    Private Sub Frm_repadjust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim objFrmMLSetting As Frm_language
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then 'Clear text
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then  'Print
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then 'Design 
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
            Else
                myFormParameterStrA = Me.Name
                objFrmMLSetting = New Frm_language
                objFrmMLSetting.Location = New Point(129, 101)
                objFrmMLSetting.ShowDialog()
            End If
        End If
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Marks the carriage return as handled, so Enter, which KeyDown already turns into Tab, is not
    ''' passed on to the focused control as a character.
    ''' </summary>
    Private Sub Frm_repadjust_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The language file is applied before mFormtext captures the title, so the captured text is
    ''' the translated one. Permissions are read before ClearText resets the inputs.
    ''' </summary>
    Private Sub Frm_repadjust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        ' Reads Language\<form name>.ns under the startup folder. If the file is missing, the
        ' designer texts and default messages stay as they are.
        Dim mFilerun As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not IO.File.Exists(mFilerun) Then Exit Sub
        Using xMyFile As IO.StreamReader = IO.File.OpenText(mFilerun)
            Dim mStrLine As String
            Dim marraystr As String()  'ประกาศเป็นarray
            Dim mtag As String
            mStrLine = xMyFile.ReadLine

            ' The cause combo is emptied before the file is read. ClearText later sets
            ' SelectedIndex to 0, which throws unless at least one item is present by then.
            ComboCausecode.Items.Clear()
            Do Until mStrLine Is Nothing
                ' Each line is comma-separated. The first field is a tag that selects the handler
                ' for that kind of control, and MSG lines use the second field as the message key.
                marraystr = Split(mStrLine, ",")
                mtag = Trim(marraystr(0))
                If mtag = "LAB" Or mtag = "BTN" Or mtag = "CHB" Or mtag = "TOT" Or mtag = "GRB" Or mtag = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, marraystr)
                End If
                If mtag = "RBT" Then
                    ShowLangRadio(Me, TabControl, marraystr)
                End If
                If mtag = "CMB" Then
                    ShowLangCombo(Me, TabControl, marraystr)
                End If
                If mtag = "FRM" Then
                    ShowLangForm(Me, marraystr)
                End If
                If mtag = "TST" Or mtag = "TSP" Then
                    ShowLangToolStrip(Me, marraystr)
                End If
                If mtag = "MSG" Then
                    If marraystr(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(marraystr(1), marraystr)
                    End If
                    If marraystr(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(marraystr(1), marraystr)
                    End If
                    If marraystr(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(marraystr(1), marraystr)
                    End If
                    If marraystr(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(marraystr(1), marraystr)
                    End If
                    If marraystr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(marraystr(1), marraystr)
                    End If
                End If
                ' Strings.Trim turns Nothing into an empty string, so both the end of the file and
                ' the first blank line end the loop.
                mStrLine = xMyFile.ReadLine
                If Trim(mStrLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            xMyFile.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Escapes text for a quoted SQL literal by doubling single quotes, so O'Neil becomes O''Neil.
    ''' For MySQL (type 2), backslashes are also doubled, because MySQL reads a backslash as an
    ''' escape: A\B becomes A\\B.
    ''' </summary>
    Private Function SqlValue(ByVal mValue As String) As String
        mValue = Replace(mValue, "'", "''")
        If myDatabasetype = 2 Then mValue = Replace(mValue, "\", "\\")
        Return mValue
    End Function
    ''' <summary>
    ''' Creates a connection and command for the configured provider: 0 is OleDb, 1 is SQL Server
    ''' and 2 is MySQL. It then reads the Permission row for this user and form name and applies its
    ''' flags to the toolbar.
    ''' </summary>
    Private Sub CleckPermission()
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

        Dim mSql As String = "", mFormname As String

        mFormname = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Permission Where Usercode='" & SqlValue(myUserCode) & "' "
            ' Permission rows are keyed by the form's Name, not by its translated title.
            mSql = mSql & "And Formname='" & mFormname & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If none exists, HasRows is False and all three
            ' flags keep their defaults.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If

            End If
            myConn.Close()
        Catch ex As Exception
            ' Any connection or query error is shown with the translated error prefix, and the
            ' form keeps its default flags.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Restores the by-day layout: only the two date labels and pickers are visible, the code box
    ''' is hidden and emptied, both dates are set to today and the cause combo goes to its first
    ''' item. Focus moves to the first radio button.
    ''' </summary>
    Private Sub ClearText()
        Label01.Visible = True
        Label02.Visible = True
        Label03.Visible = False
        Label04.Visible = False
        Label05.Visible = False
        Label06.Visible = False
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        TxtCode1.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        ComboCausecode.Visible = False
        ComboCausecode.SelectedIndex = 0
    End Sub
    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" shows the report in the viewer; any other value opens the Stimulsoft designer. Each mode
    ''' is refused early when its permission flag is "N", even though its toolbar button may already
    ''' be disabled, because the F5 and F6 keys reach this method directly.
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
        ' A new connection of the configured provider replaces the shared myConn for each print
        ' run.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim mDs As DataSet
        Dim mRp As StiReport = New StiReport
        Dim mSql As String = "", mReport As String

        Try

            ' The wait cursor is set back to default in Finally, whichever way the method ends.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Each radio block is a separate If; with only one button checked, one report is
            ' built. All five blocks follow the same steps and differ in template, extra filter
            ' and Condition text.
            If RadioButton1.Checked = True Then
                mReport = myReportPath & "\Rep_adjustbyday.mrt"
                mSql = "Select * From View_adjust "
                ' Between includes both bounds, so when begin and end are both today, only today's
                ' documents are selected. The date literals come from SeekDate.
                mSql = mSql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                mSql = mSql & "Order By Docno "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                mDs = New DataSet
                ' The table is named View_adjust; the empty check reads it by that name, and
                ' RegData registers the whole DataSet with the report.
                myAdapter.Fill(mDs, "View_adjust")

                ' An empty result blocks only the preview. The designer still opens with no rows,
                ' so the template can be edited without data.
                If mChkprintdata = "P" Then
                    If mDs.Tables("View_adjust").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                ' The template is loaded and compiled before its variables are set, because the
                ' indexer assigns variables on the compiled report.
                mRp.ScriptLanguage = StiReportLanguageType.VB
                mRp.Load(mReport)
                mRp.Compile()
                mRp("Companyname") = myCompanyName
                mRp("Printname") = myUserName
                ' Condition shows the filter on the report as label, date, label, date, for
                ' example "<Label01>: <begin>  <Label02>: <end>", using the labels' current
                ' (translated) texts.
                mRp("Condition") = Label01.Text & ": " & TxtBeginday.Text & "  " & Label02.Text & ": " & TxtEndday.Text
                mRp.RegData(mDs)
                If mChkprintdata = "P" Then
                    mRp.Show()
                Else
                    mRp.Design()
                End If


            End If
            If RadioButton2.Checked = True Then
                mReport = myReportPath & "\Rep_adjustbyperson.mrt"
                mSql = "Select * From View_adjust "
                mSql = mSql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                ' A blank code means every person. Entering P01, for example, appends And
                ' Personcode= 'P01' to the date filter.
                If Not TxtCode1.Text = "" Then
                    mSql = mSql & " And Personcode= '" & SqlValue(TxtCode1.Text) & "' "
                End If
                mSql = mSql & "Order By Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                mDs = New DataSet
                myAdapter.Fill(mDs, "View_adjust")

                If mChkprintdata = "P" Then
                    If mDs.Tables("View_adjust").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mRp.ScriptLanguage = StiReportLanguageType.VB
                mRp.Load(mReport)
                mRp.Compile()
                mRp("Companyname") = myCompanyName
                mRp("Printname") = myUserName
                ' The person label and code are added to Condition even when the code is blank, in
                ' which case the text ends with the label and a colon.
                mRp("Condition") = Label01.Text & ": " & TxtBeginday.Text & "  " & Label02.Text & ": " & TxtEndday.Text & "  " & Label03.Text & ": " & TxtCode1.Text
                mRp.RegData(mDs)
                If mChkprintdata = "P" Then
                    mRp.Show()
                Else
                    mRp.Design()
                End If


            End If
            If RadioButton3.Checked = True Then
                mReport = myReportPath & "\Rep_adjustbycarcode.mrt"
                mSql = "Select * From View_adjust "
                mSql = mSql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                ' As with persons, a blank code keeps every car in the date range; otherwise only
                ' rows with that Carcode are kept.
                If Not TxtCode1.Text = "" Then
                    mSql = mSql & " And Carcode= '" & SqlValue(TxtCode1.Text) & "' "
                End If
                mSql = mSql & "Order By Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                mDs = New DataSet
                myAdapter.Fill(mDs, "View_adjust")

                If mChkprintdata = "P" Then
                    If mDs.Tables("View_adjust").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mRp.ScriptLanguage = StiReportLanguageType.VB
                mRp.Load(mReport)
                mRp.Compile()
                mRp("Companyname") = myCompanyName
                mRp("Printname") = myUserName
                ' The car filter is described with Label04, the label RadioButton3_Click makes
                ' visible.
                mRp("Condition") = Label01.Text & ": " & TxtBeginday.Text & "  " & Label02.Text & ": " & TxtEndday.Text & "  " & Label04.Text & ": " & TxtCode1.Text
                mRp.RegData(mDs)
                If mChkprintdata = "P" Then
                    mRp.Show()
                Else
                    mRp.Design()
                End If

            End If
            If RadioButton4.Checked = True Then
                mReport = myReportPath & "\Rep_adjustbyjobno.mrt"
                mSql = "Select * From View_adjust "
                mSql = mSql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                If Not TxtCode1.Text = "" Then
                    ' A blank job number keeps every job in the date range; otherwise the JobNo
                    ' column must match exactly.
                    mSql = mSql & " And JobNo= '" & SqlValue(TxtCode1.Text) & "' "
                End If
                mSql = mSql & "Order By Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                mDs = New DataSet
                myAdapter.Fill(mDs, "View_adjust")

                If mChkprintdata = "P" Then
                    If mDs.Tables("View_adjust").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mRp.ScriptLanguage = StiReportLanguageType.VB
                mRp.Load(mReport)
                mRp.Compile()
                mRp("Companyname") = myCompanyName
                mRp("Printname") = myUserName
                ' The job filter is described with Label05, the label shown in job mode.
                mRp("Condition") = Label01.Text & ": " & TxtBeginday.Text & "  " & Label02.Text & ": " & TxtEndday.Text & "  " & Label05.Text & ": " & TxtCode1.Text
                mRp.RegData(mDs)
                If mChkprintdata = "P" Then
                    mRp.Show()
                Else
                    mRp.Design()
                End If


            End If
            If RadioButton5.Checked = True Then
                mReport = myReportPath & "\Rep_adjustbycausecode.mrt"
                mSql = "Select * From View_adjust "
                mSql = mSql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                ' The cause filter is always applied, using the first two characters of the combo
                ' text as the code: an item whose text starts with 01 filters Causecode = '01'.
                mSql = mSql & " And Causecode= '" & SqlValue(Mid(ComboCausecode.Text, 1, 2)) & "' "
                mSql = mSql & "Order By Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                mDs = New DataSet
                myAdapter.Fill(mDs, "View_adjust")

                If mChkprintdata = "P" Then
                    If mDs.Tables("View_adjust").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mRp.ScriptLanguage = StiReportLanguageType.VB
                mRp.Load(mReport)
                mRp.Compile()
                mRp("Companyname") = myCompanyName
                mRp("Printname") = myUserName
                ' The Condition shows the full combo text, not just the two-character code used in
                ' the query.
                mRp("Condition") = Label01.Text & ": " & TxtBeginday.Text & "  " & Label02.Text & ": " & TxtEndday.Text & "  " & Label06.Text & ": " & ComboCausecode.Text
                mRp.RegData(mDs)
                If mChkprintdata = "P" Then
                    mRp.Show()
                Else
                    mRp.Design()
                End If


            End If
            ' The Finally block closes the connection on every path, including the early Exit Sub
            ' when no rows are found.
            myConn.Close()
        Catch ex As Exception
            ' Errors from loading, compiling or showing the template are reported here as well as
            ' database errors, all prefixed by mErrorMsg.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the search dialog that fits the mode: persons for RadioButton2, cars for RadioButton3,
    ''' jobs for RadioButton4. The dialog returns its choice in myFormParameterStrA, and a blank
    ''' value leaves TxtCode1 unchanged. The other modes hide this button.
    ''' </summary>
    Private Sub BtnSeek1_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton2.Checked = True Then
            Dim objSearch As New Frm_seekpersoncode
            objSearch.Location = New Point(129, 101)
            objSearch.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If
        If RadioButton3.Checked = True Then
            Dim objSearch As New Frm_seekcarcode
            objSearch.Location = New Point(129, 101)
            objSearch.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If
        If RadioButton4.Checked = True Then
            Dim objSearch As New Frm_seekjob
            objSearch.Location = New Point(129, 101)
            objSearch.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each radio click sets the layout for its mode. The date labels and pickers always stay
    ''' visible, and one of Label03 to Label06 appears to name the extra filter. TxtCode1 is emptied
    ''' on every switch, so a code chosen in one mode is never used as a filter in another.
    ''' </summary>
    Private Sub RadioButton1_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton1.Click
        Label01.Visible = True
        Label02.Visible = True
        Label03.Visible = False
        Label04.Visible = False
        Label05.Visible = False
        Label06.Visible = False
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        TxtCode1.Text = ""
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        ComboCausecode.Visible = False
        ComboCausecode.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Person mode shows Label03 with the code box and seek button.
    ''' </summary>
    Private Sub RadioButton2_Click(sender As Object, e As System.EventArgs) Handles RadioButton2.Click
        Label01.Visible = True
        Label02.Visible = True
        Label03.Visible = True
        Label04.Visible = False
        Label05.Visible = False
        Label06.Visible = False
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        TxtCode1.Text = ""
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        ComboCausecode.Visible = False
        ComboCausecode.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Car mode shows Label04 with the code box and seek button.
    ''' </summary>
    Private Sub RadioButton3_Click(sender As Object, e As System.EventArgs) Handles RadioButton3.Click
        Label01.Visible = True
        Label02.Visible = True
        Label03.Visible = False
        Label04.Visible = True
        Label05.Visible = False
        Label06.Visible = False
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        TxtCode1.Text = ""
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        ComboCausecode.Visible = False
        ComboCausecode.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Job mode shows Label05 with the code box and seek button.
    ''' </summary>
    Private Sub RadioButton4_Click(sender As Object, e As System.EventArgs) Handles RadioButton4.Click
        Label01.Visible = True
        Label02.Visible = True
        Label03.Visible = False
        Label04.Visible = False
        Label05.Visible = True
        Label06.Visible = False
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        TxtCode1.Text = ""
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        ComboCausecode.Visible = False
        ComboCausecode.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Cause mode shows Label06 and the cause combo instead of the code box, since PrintData reads
    ''' the combo rather than TxtCode1 in this mode.
    ''' </summary>
    Private Sub RadioButton5_Click(sender As Object, e As System.EventArgs) Handles RadioButton5.Click
        Label01.Visible = True
        Label02.Visible = True
        Label03.Visible = False
        Label04.Visible = False
        Label05.Visible = False
        Label06.Visible = True
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        TxtCode1.Text = ""
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        ComboCausecode.Visible = True
        ComboCausecode.SelectedIndex = 0
    End Sub
End Class
