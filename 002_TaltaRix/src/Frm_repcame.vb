' A report form that queries View_came and hands the rows to a Stimulsoft template, either as a
' print preview or in the report designer. On load it applies a per-form language file that
' relabels controls and replaces the default message texts. It then reads the user's Permission
' row to disable printing or design, and resets the inputs. Four radio buttons choose the report:
' by Days, by Dateline, by Apcode or by Stcode. Each click shows or hides the matching inputs, and
' PrintData builds the filter from them. The connection, command, reader and adapter are shared
' module-level objects, reopened on each call.
Imports System.IO

Public Class Frm_repcame
    ''' <summary>
    ''' The permission flags default to "Y", so every action stays allowed unless a Permission row
    ''' explicitly stores "N".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False

    '//Msg//
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' These defaults stay in effect unless SetLanguage finds MSG rows with the keys WAN1, WAN2,
    ''' DUP, NFD or ERR. mErrorMsg is used as a prefix in front of exception text.
    ''' </summary>
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    '############################### Controls Event ######################################
    Private Sub Frm_repcame_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down both send Tab, and Up sends Shift+Tab, so the keyboard walks the input
        ' fields in tab order. The F-keys map to clear (F4), print (F5), design (F6), close (F9)
        ' and the title mode switch (F12).
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Nothing happens when myVersion is "SS". Otherwise the form name is passed through
            ' myFormParameterStrA to the language dialog.
            If myVersion = "SS" Then
            Else
                myFormParameterStrA = Me.Name
                Dim mShow As New Frm_language
                mShow.Location = New Point(129, 101)
                mShow.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_repcame_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is already turned into Tab in KeyDown, so the character is marked handled and
        ' controls do not also receive it as input.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_repcame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file is created and applied before the title is captured, so mFormtext
        ' holds the translated title. Permissions are read before ClearText resets the inputs.
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    '######################################################################
    '############################### Main Process #########################
    Private Sub SetLanguage()
        ' The path is StartupPath\Language\<form name>.ns. If no such file exists, the designer
        ' texts and the default messages stay as they are.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(mFilename) Then
            Return
        End If

        Using mObjReader As StreamReader = File.OpenText(mFilename)
            Dim mLine As String
            Dim mStr() As String
            Dim mCode As String

            mLine = mObjReader.ReadLine()
            ' The combo is emptied only when the file exists, so its entries then come from the
            ' file's CMB rows. ClearText later sets SelectedIndex 0, which needs at least one
            ' entry.
            ComboCamestatus.Items.Clear()

            While Not mLine Is Nothing
                ' Each line is comma-separated. The first field is a control-type code that picks
                ' the routine applying the rest of the fields.
                mStr = Split(mLine, ",", -1)
                mCode = Trim(mStr(0))

                If mCode = "LAB" Or mCode = "BTN" Or mCode = "CHB" Or mCode = "TOT" Or mCode = "GRB" Or mCode = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mStr)
                ElseIf mCode = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mStr)
                ElseIf mCode = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mStr)
                ElseIf mCode = "FRM" Then
                    Call ShowLangForm(Me, mStr)
                ElseIf mCode = "TST" Or mCode = "TSP" Then
                    Call ShowLangToolStrip(Me, mStr)
                ElseIf mCode = "MSG" Then
                    ' For MSG rows the second field is the message key. Unknown keys are ignored.
                    If mStr(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mStr(1), mStr)
                    End If
                    If mStr(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mStr(1), mStr)
                    End If
                    If mStr(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mStr(1), mStr)
                    End If
                    If mStr(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mStr(1), mStr)
                    End If
                    If mStr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mStr(1), mStr)
                    End If
                End If
                mLine = mObjReader.ReadLine()
                ' Reading stops at the first blank line, so any rows after a blank line are never
                ' applied.
                If Trim(mLine).Length = 0 Then Exit While
            End While
            mObjReader.Close()
        End Using
    End Sub

    Private Sub CleckPermission()
        ' The provider depends on myDatabasetype: 0 gives OleDb, 1 gives SqlClient and 2 gives
        ' MySQL. Any other value leaves the shared objects as they were.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Dim mUserParam As String = "@Usercode"
        Dim mFormParam As String = "@Formname"
        ' OleDb uses positional ? markers, so the parameter names below are ignored for it. The
        ' order in which they are added (Usercode, then Formname) must match their order in the
        ' SQL.
        If myDatabasetype = 0 Then
            mUserParam = "?"
            mFormParam = "?"
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Permission Where Usercode=" & mUserParam & " "
            mSql = mSql & "And Formname=" & mFormParam

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                ' Concatenating an empty string turns a Nothing user code into an empty string, so
                ' the parameter always has a value.
                .Parameters.AddWithValue("@Usercode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read. HasRows is still reliable after Read, so a
            ' missing row keeps the "Y" defaults.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' Values are uppercased, so a stored "n" disables the action just as "N" does.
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
            ' The connection is closed on both the success path and the error path.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Restores the day-report layout, the same one RadioButton1_Click sets. Both dates are set to
    ''' today, the status goes back to the first combo entry, the code is cleared, and focus moves
    ''' to the first radio button.
    ''' </summary>
    Private Sub ClearText()
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        Label4.Visible = False
        Label5.Visible = False

        TxtCode.Visible = False

        BtnSeek.Visible = False

        ComboCamestatus.Visible = True
        ComboCamestatus.SelectedIndex = 0

        TxtBeginday.Visible = True
        TxtEndday.Visible = True

        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtCode.Text = ""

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
    ''' "P" shows a preview. Any other value opens the designer. Each mode first checks its own
    ''' permission flag and returns quietly when that flag is "N".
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

        ' A fresh connection of the configured provider is created for each call. The query itself
        ' runs through a new data adapter, not through myCmd.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mReportname As String
        Dim mShowCondition As String
        Dim report As New Stimulsoft.Report.StiReport
        Dim mSql As String = ""
        Dim mCodeParam As String = "@Code"
        ' Only the Apcode/Stcode value goes in as a parameter. Dates and status are written
        ' straight into the SQL text.
        If myDatabasetype = 0 Then mCodeParam = "?"

        Try
            '--Open database
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '////เรียกรายงานแบบพิมพ์ประจำวัน
            If RadioButton1.Checked = True Then
                mReportname = myReportPath & "\Rep_camebyday.mrt"
                mShowCondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & TxtEndday.Text & " " & Label3.Text & ": " & ComboCamestatus.Text
                mSql = "Select * From View_came "
                ' BETWEEN includes both ends. For example, the same begin and end date selects
                ' exactly that one day of Days values. SeekDate produces the date text placed into
                ' the SQL.
                mSql = mSql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                ' Only the first character of the combo text is used as the status code. An entry
                ' whose text begins with "A" gives the filter Camestatus ='A'.
                mSql = mSql & " And Camestatus ='" & Mid(ComboCamestatus.Text, 1, 1) & "' "
                mSql = mSql & "Order By Days,Docno"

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

                Dim mDatasets As New DataSet
                myAdapter.Fill(mDatasets, "View_came")


                If mChkprintdata = "P" Then
                    ' An empty result stops only a print. Design mode still opens the designer
                    ' with the empty dataset, so the template can be edited without matching data.
                    If mDatasets.Tables("View_came").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If


                ' The script language must be set before Load and Compile. The variables are
                ' assigned on the compiled report, and RegData supplies the dataset whose table
                ' Fill named View_came.
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportname)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = mShowCondition
                report.RegData(mDatasets)

                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If


            '////เรียกรายงานแบบพิมพ์ตามกำหนดส่ง
            If RadioButton2.Checked = True Then
                ' Same as the day report, but the date range filters Dateline and the rows are
                ' ordered by Dateline, then Docno.
                mReportname = myReportPath & "\Rep_camebydateline.mrt"
                mShowCondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & TxtEndday.Text & " " & Label3.Text & ": " & ComboCamestatus.Text
                mSql = "Select *From View_came "
                mSql = mSql & " Where Camestatus ='" & Mid(ComboCamestatus.Text, 1, 1) & "' "
                mSql = mSql & "And Dateline Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                mSql = mSql & "Order By Dateline,Docno"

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

                Dim mDatasets As New DataSet
                myAdapter.Fill(mDatasets, "View_came")


                If mChkprintdata = "P" Then
                    If mDatasets.Tables("View_came").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If


                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportname)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = mShowCondition
                report.RegData(mDatasets)

                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If


            '////เรียกรายงานสินค้าแบบตามผู้จำหน่าย
            If RadioButton3.Checked = True Then
                mReportname = myReportPath & "\Rep_camebyapcode.mrt"
                ' The condition text shown on the report also includes Label4 and the entered
                ' code.
                mShowCondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & TxtEndday.Text & " " & Label4.Text & ": " & TxtCode.Text & "  " & Label3.Text & ": " & ComboCamestatus.Text
                mSql = "Select *From View_came "
                mSql = mSql & " Where Camestatus ='" & Mid(ComboCamestatus.Text, 1, 1) & "' "
                mSql = mSql & "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                ' The placeholder is @Code, or ? under OleDb. It is the only parameter, so
                ' positional binding under OleDb still lines up.
                mSql = mSql & " And Apcode =" & mCodeParam & " "
                mSql = mSql & "Order By Days,Docno"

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
                ' An empty TxtCode still gets bound as a value. It normally matches no rows, which
                ' triggers the not-found message when printing.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode.Text)

                Dim mDatasets As New DataSet
                myAdapter.Fill(mDatasets, "View_came")

                If mChkprintdata = "P" Then
                    If mDatasets.Tables("View_came").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportname)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = mShowCondition
                report.RegData(mDatasets)

                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If


            '////เรียกรายงานสินค้าแบบตามรหัสสินค้า
            If RadioButton4.Checked = True Then
                mReportname = myReportPath & "\Rep_camebystcode.mrt"
                ' Label5 labels the code in this report's condition text, and the filter uses
                ' Stcode.
                mShowCondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & TxtEndday.Text & " " & Label5.Text & ": " & TxtCode.Text & "  " & Label3.Text & ": " & ComboCamestatus.Text
                mSql = "Select *From View_came "
                mSql = mSql & " Where Camestatus ='" & Mid(ComboCamestatus.Text, 1, 1) & "' "
                mSql = mSql & "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                mSql = mSql & " And Stcode =" & mCodeParam & " "
                mSql = mSql & "Order By Days,Docno"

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
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode.Text)

                Dim mDatasets As New DataSet
                myAdapter.Fill(mDatasets, "View_came")


                If mChkprintdata = "P" Then
                    If mDatasets.Tables("View_came").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If


                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportname)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = mShowCondition
                report.RegData(mDatasets)

                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If

            ' This close is repeated in Finally. Finally also runs when an early Exit Sub leaves
            ' the Try, so the cursor is restored and the connection closed on every path.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the date-range and status inputs and hides the code entry and lookup button. Unlike
    ''' the other three handlers, it leaves TxtCode's text unchanged.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        Label4.Visible = False
        Label5.Visible = False

        TxtCode.Visible = False

        BtnSeek.Visible = False

        ComboCamestatus.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
    End Sub

    ''' <summary>
    ''' Same layout as the day report. TxtCode is also cleared, so a code left over from another
    ''' mode is not carried along.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        Label4.Visible = False
        Label5.Visible = False

        TxtCode.Visible = False

        BtnSeek.Visible = False

        ComboCamestatus.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode.Text = ""
    End Sub

    ''' <summary>
    ''' Adds the code box and lookup button under Label4 for the Apcode report, and clears any
    ''' previous code.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        Label4.Visible = True
        Label5.Visible = False

        TxtCode.Visible = True

        BtnSeek.Visible = True

        ComboCamestatus.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode.Text = ""
    End Sub

    ''' <summary>
    ''' Adds the code box and lookup button under Label5 for the Stcode report, and clears any
    ''' previous code.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        Label4.Visible = False
        Label5.Visible = True

        TxtCode.Visible = True

        BtnSeek.Visible = True

        ComboCamestatus.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtCode.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog that matches the checked mode. The dialog runs modally and returns
    ''' its choice through myFormParameterStrA, and a blank result leaves TxtCode unchanged.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        If RadioButton3.Checked = True Then
            Dim mShow As New Frm_seekapcode
            mShow.Location = New Point(129, 101)
            mShow.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode.Text = myFormParameterStrA
            End If
        End If

        If RadioButton4.Checked = True Then
            Dim mShow As New Frm_seekstcode
            mShow.Location = New Point(129, 101)
            mShow.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode.Text = myFormParameterStrA
            End If
        End If
    End Sub
End Class
