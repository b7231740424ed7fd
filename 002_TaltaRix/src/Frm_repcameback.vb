' Builds a report over the View_cameback data in one of three layouts: by date range only, by date
' range plus an Apcode, or by date range plus an Stcode. The report can be shown as a preview or
' opened in the Stimulsoft designer. On load the form relabels itself from a language file, reads
' the current user's Permission row into print and design flags, and then resets the inputs. The
' toolbar buttons and F5/F6 all go through PrintData. PrintData checks those flags, opens a new
' connection of the kind selected by myDatabasetype, fills a DataSet for the checked radio button
' and hands it to the report. The radio-button Click handlers and ClearText decide which inputs
' are visible. BtnSeek1 fills the code box from a lookup dialog through the shared
' myModule.myFormParameterStrA. The connection, command, reader and adapter are shared module
' variables that each routine reassigns before use.
Imports System.IO
Imports Stimulsoft.Report
Public Class Frm_repcameback
    ''' <summary>
    ''' Permission flags start as "Y" and change only when CleckPermission finds a Permission row.
    ''' They are only ever compared with "N", so a missing row or any other stored value leaves the
    ''' right granted.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Captured in the Load handler after SetLanguage has run, so it holds the translated caption,
    ''' not the designer one.
    ''' </summary>
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ' Language Command
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Private mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"


    ''' <summary>
    ''' Keyboard shortcuts for the whole form. Enter and Down simulate Tab to move focus forward,
    ''' and Up sends Shift+Tab to move back. F4 resets the inputs, F5 previews, F6 opens the
    ''' designer, F9 closes the form and F12 swaps the caption through SwitchMode.
    ''' </summary>
    Private Sub Frm_repcameback_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myModule.myFormParameterStrA = Me.Name
                Dim myFrm As New Frm_language
                myFrm.Location = New Point(129, 101)
                myFrm.ShowDialog()
            End If
        End If
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter has already been turned into a Tab in KeyDown. Marking the character handled stops it
    ''' from also being processed as a key press.
    ''' </summary>
    Private Sub Frm_repcameback_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The order matters here. The language file is created and applied before the caption is
    ''' saved, and permissions are read before ClearText puts the form into its first mode.
    ''' </summary>
    Private Sub Frm_repcameback_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call myModule.CreateLanguageFileNoGrid(Me, TabControl)

        Call SetLanguage()              ' SET Language for Screen

        mFormtext = Me.Text
        Call CleckPermission()

        Call ClearText()
    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the application folder one line at a time. Each
    ''' line is split on commas, and field 0 is a tag that chooses which myModule helper relabels
    ''' the matching controls. If the file is missing, the built-in texts are kept.
    ''' </summary>
    Private Sub SetLanguage()

        Dim myLangFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If File.Exists(myLangFile) = False Then Exit Sub
        Dim myFile As StreamReader = File.OpenText(myLangFile)
        Try
            Dim strBuff As String
            Dim strWork As String
            Dim myLang As String()

            strBuff = myFile.ReadLine()
            Do While Not strBuff Is Nothing                                                 '----------------Get Line ------------------
                myLang = Split(strBuff, ",")
                strWork = Trim(myLang(0))
                If strWork = "LAB" Or strWork = "BTN" Or strWork = "CHB" Or strWork = "TOT" Or strWork = "GRB" Or strWork = "TAB" Then
                    myModule.ShowLangText(Me, TabControl, ToolTip, myLang)                  ' Translate Langauage Text (Label,Tooltip,Button,CheckBox)
                End If
                If strWork = "RBT" Then  ' Convert Langauage RadioButton
                    myModule.ShowLangRadio(Me, TabControl, myLang)
                End If
                If strWork = "CMB" Then  ' Convert Langauage Combobox
                    myModule.ShowLangCombo(Me, TabControl, myLang)
                End If
                If strWork = "FRM" Then                        ' Convert Language Form
                    myModule.ShowLangForm(Me, myLang)
                End If
                If strWork = "TST" Or strWork = "TSP" Then                        ' Convert Language ToolStrip
                    myModule.ShowLangToolStrip(Me, myLang)
                End If
                If strWork = "MSG" Then                       ' Convert Language Message
                    ' For MSG lines, field 1 is the message key. A key that is not listed here is
                    ' ignored.
                    If myLang(1) = "WAN1" Then mWarningMsg1 = myModule.ShowLangMSG(myLang(1), myLang)
                    If myLang(1) = "WAN2" Then mWarningMsg2 = myModule.ShowLangMSG(myLang(1), myLang)
                    If myLang(1) = "DUP" Then mDupMsg = myModule.ShowLangMSG(myLang(1), myLang)
                    If myLang(1) = "NFD" Then mNotFoundMsg = myModule.ShowLangMSG(myLang(1), myLang)
                    If myLang(1) = "ERR" Then mErrorMsg = myModule.ShowLangMSG(myLang(1), myLang)
                End If
                ' At end of file ReadLine returns Nothing, and VB's Trim turns that into an empty
                ' string, so the same test ends the loop. A blank line also ends it, so any
                ' entries after a blank line are never applied.
                strBuff = myFile.ReadLine()
                If Trim(strBuff).Length = 0 Then   ' Empty Line
                    Exit Do
                End If
            Loop
            myFile.Close()
        Finally
            ' Disposing in Finally releases the file even if a helper throws partway through the
            ' file.
            If Not (myFile Is Nothing) Then
                CType(myFile, IDisposable).Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Escapes a value so it can sit inside a quoted SQL literal. Single quotes are doubled for
    ''' every database type, so O'Neil becomes O''Neil. For MySQL (type 2) backslashes are also
    ''' doubled, because MySQL reads a backslash in a string as an escape, so a\b becomes a\\b.
    ''' </summary>
    Private Function SqlText(ByVal mValue As String) As String
        Dim mResult As String = Replace(mValue, "'", "''")
        If myDatabasetype = 2 Then mResult = Replace(mResult, "\", "\\")
        Return mResult
    End Function
    ''' <summary>
    ''' Chooses the provider classes from myDatabasetype: 0 is OleDb, 1 is SqlClient and 2 is MySQL.
    ''' Any other value leaves myConn and myCmd as they already were. It then reads this user's row
    ''' for this form and disables the Print and Design toolbar items when those rights are "N".
    ''' </summary>
    Private Sub CleckPermission()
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

        Dim myStrSql As String = ""

        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myStrSql = "Select * From Permission Where Usercode='" & SqlText(myUserCode) & "' "
            myStrSql &= "And Formname='" & mFormname & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Read moves onto the first row, and only that row is used. When HasRows is false, the
            ' three flags keep their "Y" defaults.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()

        Catch ex As Exception
            ' Any failure, such as a bad connection string or a missing Permission table, is shown
            ' as a warning and leaves the flags unchanged.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Returns the form to date-range mode, with both dates set to today and the code cleared. The
    ''' handlers below are wired to Click, and setting Checked in code does not raise Click. That is
    ''' why the visibility from RadioButton1_Click is repeated here directly.
    ''' </summary>
    Private Sub ClearText()
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()

    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' Pass "P" to preview. Any other value, such as the "D" sent by F6 and the Design item, opens
    ''' the designer instead. The matching permission is checked first, so a denied action returns
    ''' silently. Each call creates its own connection from myModule.myStrConn. Only the block for
    ''' the checked radio button runs.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim myDs As DataSet
        Dim myStimulsoft As StiReport = New StiReport

        Dim myReportFile As String
        Dim myShowcondition As String
        Dim myStrsql As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            ' Date-range report. It selects every View_cameback row whose Days value falls between
            ' the two picked dates, sorted by Days and then Docno.
            If RadioButton1.Checked = True Then      ' --------------------------------- รายงานข้อมูลการรับสินค้า/อะไหล่จากการเคลมประจำวัน
                myReportFile = myReportPath & "\Rep_camebackbyday.mrt"
                ' This text is passed to the report as ShowCondition. It joins each visible label
                ' with its input so the printed header shows the filter that was used.
                myShowcondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & _
                                      TxtEndday.Text & " "
                myStrsql = "Select * From View_cameback "
                myStrsql &= " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                myStrsql &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myStrsql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myStrsql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStrsql, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_cameback")
                ' The empty-result check applies to preview only. In design mode the designer
                ' still opens when nothing matches, so the layout can be edited without data.
                If mChkprintdata = "P" Then
                    If myDs.Tables("View_cameback").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        Call MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                '-----------------------------------------
                myStimulsoft.ScriptLanguage = StiReportLanguageType.VB
                ' The layout is loaded from myReportPath and compiled first. The Companyname,
                ' Printname and ShowCondition variables are set through the StiReport indexer
                ' after compilation, and then the filled DataSet is registered as the report's
                ' data.
                myStimulsoft.Load(myReportFile)
                myStimulsoft.Compile()
                myStimulsoft("Companyname") = myCompanyName
                myStimulsoft("Printname") = myUserName
                myStimulsoft("ShowCondition") = myShowcondition
                myStimulsoft.RegData(myDs)
                If mChkprintdata = "P" Then
                    myStimulsoft.Show()
                Else
                    myStimulsoft.Design()
                End If
            End If
            ' Same flow as the date report, with an extra match on Apcode. The code box is not
            ' checked for blank input, so an empty code matches only rows whose Apcode is empty.
            If RadioButton2.Checked = True Then      ' รายงานข้อมูลการรับสินค้า/อะไหล่จากการเคลม---------------------------------------------------
                myReportFile = myReportPath & "\Rep_camebackbyapcode.mrt"
                myShowcondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & _
                                      TxtEndday.Text & " " & Label3.Text & ": " & _
                                      TxtCode1.Text
                ' The code is escaped with SqlText before it is placed in the query. The dates
                ' come from SeekDate, which formats them for the active database.
                myStrsql = "Select *From View_cameback "
                myStrsql &= " Where Apcode ='" & SqlText(TxtCode1.Text) & "' "
                myStrsql &= "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                myStrsql &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myStrsql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myStrsql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStrsql, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_cameback")
                If mChkprintdata = "P" Then
                    If myDs.Tables("View_cameback").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        Call MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                '-----------------------------------------
                myStimulsoft.ScriptLanguage = StiReportLanguageType.VB
                myStimulsoft.Load(myReportFile)
                myStimulsoft.Compile()
                myStimulsoft("Companyname") = myCompanyName
                myStimulsoft("Printname") = myUserName
                myStimulsoft("ShowCondition") = myShowcondition
                myStimulsoft.RegData(myDs)
                If mChkprintdata = "P" Then
                    myStimulsoft.Show()
                Else
                    myStimulsoft.Design()
                End If
            End If
            ' Same flow again, with the code matched against Stcode and the Label4 caption used in
            ' the condition text.
            If RadioButton3.Checked = True Then      ' รายงานข้อมูลการรับสินค้า/อะไหล่จากการเคลม---------------------------------------------------
                myReportFile = myReportPath & "\Rep_camebackbystcode.mrt"
                myShowcondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & _
                                      TxtEndday.Text & " " & Label4.Text & ": " & _
                                      TxtCode1.Text
                myStrsql = "Select *From View_cameback "
                myStrsql &= " Where Stcode ='" & SqlText(TxtCode1.Text) & "' "
                myStrsql &= "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                myStrsql &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myStrsql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myStrsql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myStrsql, myConn)
                End Select
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_cameback")
                If mChkprintdata = "P" Then
                    If myDs.Tables("View_cameback").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        Call MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                '-----------------------------------------
                myStimulsoft.ScriptLanguage = StiReportLanguageType.VB
                myStimulsoft.Load(myReportFile)
                myStimulsoft.Compile()
                myStimulsoft("Companyname") = myCompanyName
                myStimulsoft("Printname") = myUserName
                myStimulsoft("ShowCondition") = myShowcondition
                myStimulsoft.RegData(myDs)
                If mChkprintdata = "P" Then
                    myStimulsoft.Show()
                Else
                    myStimulsoft.Design()
                End If
            End If
            ' Closing is repeated in Finally so the connection is closed and the cursor restored
            ' on every path, including the early not-found exits and any exception.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog that suits the current mode. The chosen code comes back through the
    ''' shared myFormParameterStrA after the dialog closes. A blank result leaves the existing code
    ''' unchanged.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton2.Checked = True Then
            Dim myFrm As New Frm_seekapcode
            myFrm.Location = New Point(129, 101)
            myFrm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then TxtCode1.Text = myFormParameterStrA
        End If
        If RadioButton3.Checked = True Then
            Dim myFrm As New Frm_seekstcode
            myFrm.Location = New Point(129, 101)
            myFrm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then TxtCode1.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' Date-only mode hides the code box, its lookup button and both code captions.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
    End Sub

    ''' <summary>
    ''' Apcode mode shows the code input with the Label3 caption. The code is cleared because a
    ''' value typed for the Stcode mode would be matched against a different column.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
    End Sub

    ''' <summary>
    ''' Stcode mode shows the same code input under the Label4 caption. It also clears the code for
    ''' the same reason as the Apcode mode.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = True
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
    End Sub
End Class
