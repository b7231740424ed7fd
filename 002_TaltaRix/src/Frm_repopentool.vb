' Prints or designs Stimulsoft reports of tool-opening records taken from View_opentool. The user
' picks one of four report layouts with radio buttons and the form shows only the inputs that
' layout uses. Loading the form applies the language file, then reads the user's Permission row,
' then resets the inputs. PrintData checks those permission flags, opens a connection for the
' provider chosen by myDatabasetype, fills a DataSet for the selected layout, and hands it to the
' compiled report. Shared globals such as myConn, myAdapter and myFormParameterStrA carry
' connections and values between this form and its lookup dialogs.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dialogs
Imports Stimulsoft.Report.Export
Public Class Frm_repopentool
    ''' <summary>
    ''' Permission flags default to "Y" and keep that value when the user has no Permission row for
    ''' this form; only an exact "N" after upper-casing denies the action.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False

    ''' <summary>
    ''' Default message texts; SetLanguage replaces each one when the language file has a matching
    ''' MSG entry.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    '------------------------------กดปุ่ม TAB จากคีย์บอร์ด------------------------------
    Private Sub Frm_repopentool_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab. The
        ' function keys mirror the toolbar, so F5 and F6 reach PrintData even when the print or
        ' design button is disabled.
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
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim F As New Frm_language
                F.Location = New Point(129, 101)
                F.ShowDialog()
            End If
        End If

    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub Frm_repopentool_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character handled so the focused control does not act on it after
        ' KeyDown has already turned Enter into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_repopentool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: the language file is applied before the title is captured, so mFormtext
        ' holds the translated title; permissions are read before ClearText sets the starting
        ' layout.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        ' Reads the form's language file, where each line is comma-separated and its first field
        ' is a tag that picks the handler. For example, a line whose fields are MSG and NFD
        ' replaces mNotFoundMsg. When the file is missing the method returns before clearing the
        ' combo, so its existing items stay.
        Dim myfilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(myfilename) Then Exit Sub

        Using sr As StreamReader = File.OpenText(myfilename)

            Dim myStrLine As String = sr.ReadLine()
            Dim mystrData() As String
            Dim mystr As String
            ComboOpentype.Items.Clear()
            ' Ends at end of file or at the first blank line, because Trim of Nothing gives an
            ' empty string; any lines after a blank line are never read.
            Do Until myStrLine Is Nothing
                mystrData = Split(myStrLine, ",")
                mystr = Trim(mystrData(0))
                If mystr = "LAB" Or mystr = "BTN" Or mystr = "CHB" Or mystr = "TOT" Or mystr = "GRB" Or mystr = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mystrData)
                End If
                If mystr = "RBT" Then
                    ShowLangRadio(Me, TabControl, mystrData)
                End If
                If mystr = "CMB" Then
                    ShowLangCombo(Me, TabControl, mystrData)
                End If
                If mystr = "FRM" Then
                    ShowLangForm(Me, mystrData)
                End If
                If mystr = "TST" Or mystr = "TSP" Then
                    ShowLangToolStrip(Me, mystrData)
                End If
                If mystr = "MSG" Then
                    If mystrData(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mystrData(1), mystrData)
                    End If
                    If mystrData(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mystrData(1), mystrData)
                    End If
                    If mystrData(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mystrData(1), mystrData)
                    End If
                    If mystrData(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mystrData(1), mystrData)
                    End If
                    If mystrData(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mystrData(1), mystrData)
                    End If

                End If
                myStrLine = sr.ReadLine
                If Trim(myStrLine).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub CleckPermission()
        ' Builds a connection and command for the provider: 0 is OleDb, 1 is SQL Server and 2 is
        ' MySQL.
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
        Dim mysql As String = ""
        Dim myFormName As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb uses positional "?" markers, so the parameters must be added in the same order
            ' as the markers appear, Usercode first; the other providers match by the @ names.
            mysql = "Select * From Permission Where Usercode=" & If(myDatabasetype = 0, "?", "@Usercode") & " "
            mysql &= "And Formname=" & If(myDatabasetype = 0, "?", "@Formname")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                AddParameter(myCmd, "@Usercode", myUserCode)
                AddParameter(myCmd, "@Formname", myFormName)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first matching row is read. If none matches, HasRows is false and the "Y"
            ' defaults stay in force.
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
            Exit Sub

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates the parameter through the generic DbCommand so one helper serves all three
    ''' providers; a Nothing value is sent as an empty string.
    ''' </summary>
    Private Sub AddParameter(ByVal mCmd As System.Data.Common.DbCommand, ByVal mName As String, ByVal mValue As String)
        Dim mParam As System.Data.Common.DbParameter = mCmd.CreateParameter()
        mParam.ParameterName = mName
        mParam.Value = If(mValue, "")
        mCmd.Parameters.Add(mParam)
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Returns the form to the by-day layout: both dates set to today, the person code cleared, and
    ''' the first radio button selected and focused.
    ''' </summary>
    Private Sub ClearText()
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboOpentype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub
    '------------------------------ปุ่มเมนู---------------------------------------
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" previews the report and any other value opens the designer. Each action is refused
    ''' silently when its permission flag is "N", which is what guards the F5 and F6 shortcuts.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' Only the connection is built here; each branch below creates its own provider-specific
        ' adapter and command on this connection.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim mReportfilename As String
        Dim mShowcondition As String
        Dim mDatasource As DataSet
        Dim mSqlcmd As String = ""
        Dim mReport As StiReport = New StiReport

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' By-day report: every row with Days between the two dates, ordered by Days then
            ' Docno.
            If RadioButton1.Checked Then
                mReportfilename = myReportPath & "\Rep_opentoolbyday.mrt"
                mShowcondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & TxtEndday.Text & ""

                mSqlcmd = "Select * From View_opentool "
                mSqlcmd &= " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                mSqlcmd &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0 : myAdapter = New OleDbDataAdapter With {.SelectCommand = New OleDbCommand(mSqlcmd, myConn)}
                    Case 1 : myAdapter = New SqlDataAdapter With {.SelectCommand = New SqlCommand(mSqlcmd, myConn)}
                    Case 2 : myAdapter = New MySqlDataAdapter With {.SelectCommand = New MySqlCommand(mSqlcmd, myConn)}
                End Select
                mDatasource = New DataSet
                myAdapter.Fill(mDatasource, "View_opentool")
                ' An empty result stops only a preview. The designer still opens, so the layout
                ' can be edited when no data matches.
                If mChkprintdata = "P" Then
                    If mDatasource.Tables("View_opentool").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' The template is loaded and compiled before the Companyname, Printname and
                ' ShowCondition values are assigned, then the DataSet is registered under its
                ' table name View_opentool.
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mReportfilename)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mShowcondition
                mReport.RegData(mDatasource)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If

            End If

            ' By-person report: the same date range, narrowed to one Personcode only when a code
            ' was entered.
            If RadioButton2.Checked Then
                mReportfilename = myReportPath & "\Rep_opentoolbyperson.mrt"
                mShowcondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & TxtEndday.Text & "  " & Label3.Text & ": " & TxtCode1.Text & ""

                mSqlcmd = "Select * From View_opentool "
                mSqlcmd &= " Where Days Between" & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                If TxtCode1.Text <> "" Then
                    mSqlcmd &= " And Personcode =" & If(myDatabasetype = 0, "?", "@Personcode")
                End If
                mSqlcmd &= " Order By Days,Docno "

                Select Case myDatabasetype
                    Case 0 : myAdapter = New OleDbDataAdapter With {.SelectCommand = New OleDbCommand(mSqlcmd, myConn)}
                    Case 1 : myAdapter = New SqlDataAdapter With {.SelectCommand = New SqlCommand(mSqlcmd, myConn)}
                    Case 2 : myAdapter = New MySqlDataAdapter With {.SelectCommand = New MySqlCommand(mSqlcmd, myConn)}
                End Select
                ' The parameter is added to the adapter's SelectCommand after it is built and
                ' before Fill, and only when the SQL above contains the marker, so the marker and
                ' the parameter always appear together.
                If TxtCode1.Text <> "" Then
                    AddParameter(myAdapter.SelectCommand, "@Personcode", TxtCode1.Text)
                End If
                mDatasource = New DataSet
                myAdapter.Fill(mDatasource, "View_opentool")
                If mChkprintdata = "P" Then
                    If mDatasource.Tables("View_opentool").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mReportfilename)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName

                mReport("ShowCondition") = mShowcondition
                mReport.RegData(mDatasource)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If

            End If
            ' By-open-type report: rows are filtered on the first character of the combo text, so
            ' a combo entry beginning "2" selects Opentype '2'.
            If RadioButton3.Checked Then
                mReportfilename = myReportPath & "\Rep_opentoolbyopentype.mrt"
                mShowcondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & TxtEndday.Text & "  " & Label4.Text & ": " & ComboOpentype.Text & ""

                mSqlcmd = "Select * From View_opentool "
                mSqlcmd &= " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                mSqlcmd &= " And Opentype ='" & Mid(ComboOpentype.Text, 1, 1) & "'"
                mSqlcmd &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0 : myAdapter = New OleDbDataAdapter With {.SelectCommand = New OleDbCommand(mSqlcmd, myConn)}
                    Case 1 : myAdapter = New SqlDataAdapter With {.SelectCommand = New SqlCommand(mSqlcmd, myConn)}
                    Case 2 : myAdapter = New MySqlDataAdapter With {.SelectCommand = New MySqlCommand(mSqlcmd, myConn)}
                End Select
                mDatasource = New DataSet
                myAdapter.Fill(mDatasource, "View_opentool")

                If mChkprintdata = "P" Then
                    If mDatasource.Tables("View_opentool").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mReportfilename)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName


                mReport("ShowCondition") = mShowcondition
                mReport.RegData(mDatasource)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If
            ' Stock-by-person report: this query has no date filter, only Opentype '1',
            ' Stockstatus 'Y' and an optional Personcode, although the heading text still shows
            ' the dates.
            If RadioButton4.Checked Then
                mReportfilename = myReportPath & "\Rep_opentoolstockbyperson.mrt"
                mShowcondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & TxtEndday.Text & "  " & Label3.Text & ": " & TxtCode1.Text & ""

                mSqlcmd = "Select * From View_opentool "
                mSqlcmd &= " Where Opentype='1' "
                If TxtCode1.Text <> "" Then
                    mSqlcmd &= " And Personcode =" & If(myDatabasetype = 0, "?", "@Personcode")
                End If
                mSqlcmd &= " And Stockstatus= 'Y' "
                mSqlcmd &= "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0 : myAdapter = New OleDbDataAdapter With {.SelectCommand = New OleDbCommand(mSqlcmd, myConn)}
                    Case 1 : myAdapter = New SqlDataAdapter With {.SelectCommand = New SqlCommand(mSqlcmd, myConn)}
                    Case 2 : myAdapter = New MySqlDataAdapter With {.SelectCommand = New MySqlCommand(mSqlcmd, myConn)}
                End Select
                If TxtCode1.Text <> "" Then
                    AddParameter(myAdapter.SelectCommand, "@Personcode", TxtCode1.Text)
                End If
                mDatasource = New DataSet
                myAdapter.Fill(mDatasource, "View_opentool")

                If mChkprintdata = "P" Then
                    If mDatasource.Tables("View_opentool").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mReportfilename)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName

                mReport("ShowCondition") = mShowcondition
                mReport.RegData(mDatasource)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If

            End If
            ' The Finally block also runs on the early Exit Sub paths, so the wait cursor is
            ' always reset and the connection closed.
            myConn.Close()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub BtnSeek1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeek1.Click
        ' The person lookup works only in the two layouts that show the code box. It returns its
        ' choice through myFormParameterStrA, and a blank result leaves the current code
        ' unchanged.
        If RadioButton2.Checked Or RadioButton4.Checked Then
            Dim mFrm As New Frm_seekpersoncode
            mFrm.Location = New Point(129, 101)
            mFrm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If
    End Sub
    Private Sub BtnSeek2_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
    'กดปุ่มเลือกชนิดรายงาน
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' Each radio handler shows only the inputs its report uses; the dates stay visible in
        ' every layout.
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboOpentype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
    End Sub
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        ' The person layouts show the code box and the lookup button, and clear any code left over
        ' from an earlier choice.
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboOpentype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
    End Sub
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = True
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        ComboOpentype.Visible = True
        ' Setting SelectedIndex to 0 requires the combo to hold at least one item, whether it
        ' comes from the designer or from the language file's CMB lines.
        ComboOpentype.SelectedIndex = 0
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
    End Sub
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        ' Shows the same inputs as the by-person layout, but PrintData uses only the person code
        ' here and ignores the dates.
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        ComboOpentype.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode1.Text = ""
    End Sub
End Class
