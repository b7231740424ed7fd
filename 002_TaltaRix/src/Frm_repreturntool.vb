' Builds a return-tool report from the View_returntool query in one of three modes: by date range,
' by person within a date range, or by tool code within a date range. The mode is chosen with
' RadioButton1, RadioButton2 or RadioButton3. On load, the form applies language text from a file,
' reads the user's permission row and resets the inputs. PrintData then opens a shared connection,
' fills a DataSet for the chosen mode and hands it to a Stimulsoft report for preview or design.
' The Can* flags read from the permission table gate both paths, and the seek dialogs return a
' code through myFormParameterStrA.
Option Explicit On
Public Class Frm_repreturntool

    ''' <summary>
    ''' Permission flags hold "Y" or "N" and start as "Y". If CleckPermission finds no permission
    ''' row or fails, every action stays allowed; only an exact "N" (after upper-casing) blocks
    ''' anything.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the caption as it is after SetLanguage has run, because Load captures it only after
    ''' the language file is applied.
    ''' </summary>
    Dim mFormtext As String = ""          '---------> ประกาศตัวแปร Member
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' The message texts below are defaults. SetLanguage replaces each one whose key (ERR, WAN1,
    ''' WAN2, NFD, DUP) appears on an MSG line of the language file.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_repreturntool_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up moves it back with Shift+Tab.
        ' The function keys mirror the toolstrip: F4 clear, F5 preview, F6 design, F9 close.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Me.ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Me.PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Me.PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 replaces the caption with whatever SwitchMode returns for the current caption.
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' When the version is "SS", Ctrl+L does nothing. Otherwise the form name is passed to
            ' the language dialog through the shared myFormParameterStrA, which the seek dialogs
            ' also use to return codes.
            If myModule.myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim DialogForm As New Frm_language
            DialogForm.Location = New System.Drawing.Point(129, 101)
            DialogForm.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    '---------Code Check Entry-------------
    Private Sub Frm_repreturntool_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the Enter character as handled keeps it from reaching the focused control as
        ' input; KeyDown has already turned the key into a Tab.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_repreturntool_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file is created or updated before SetLanguage reads it, so the read on the
        ' next line finds a file.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text   '-----------> ตัวแปร Form.Text
        ' Permission is read before ClearText, so the toolstrip Print and Design items are already
        ' disabled when the user first sees the form.
        CleckPermission()    '----------->อ่านจาก table permission
        ClearText()
    End Sub
    Private Sub SetLanguage()

        ' The file is Language\<form name>.ns under the start-up folder. Each line is comma
        ' separated, and its first field is an object-type code that picks the helper to apply. A
        ' missing file leaves the designer text and default messages in place.
        Dim mLanguagefilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mLanguagefilename) Then Exit Sub
        Dim fsA As System.IO.StreamReader = System.IO.File.OpenText(mLanguagefilename)
        Dim mResult As String()
        Dim mObjType As String
        Dim mLine As String
        Try
            mLine = fsA.ReadLine()
            Do Until mLine Is Nothing
                mResult = Split(mLine, ",")
                mObjType = Trim(mResult(0))
                If mObjType = "LAB" Or mObjType = "BTN" Or mObjType = "CHB" Or mObjType = "TOT" Or mObjType = "GRB" Or mObjType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mResult)
                ElseIf mObjType = "RBT" Then
                    ShowLangRadio(Me, TabControl, mResult)
                ElseIf mObjType = "CMB" Then
                    ShowLangCombo(Me, TabControl, mResult)
                ElseIf mObjType = "FRM" Then
                    ShowLangForm(Me, mResult)
                ElseIf mObjType = "TST" Or mObjType = "TSP" Then
                    ShowLangToolStrip(Me, mResult)
                ElseIf mObjType = "MSG" Then
                    ' For MSG lines, the second field is the key. For example, a line whose fields
                    ' are MSG and NFD replaces mNotFoundMsg with the text ShowLangMSG builds from
                    ' that line.
                    If mResult(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(mResult(1), mResult)
                    If mResult(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(mResult(1), mResult)
                    If mResult(1) = "DUP" Then mDupMsg = ShowLangMSG(mResult(1), mResult)
                    If mResult(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mResult(1), mResult)
                    If mResult(1) = "ERR" Then mErrorMsg = ShowLangMSG(mResult(1), mResult)
                End If
                mLine = fsA.ReadLine()
                ' Reading stops at the first blank line as well as at end of file. Trim returns an
                ' empty string for Nothing, so this check does not throw after the last line.
                If Trim(mLine).Length = 0 Then Exit Do
            Loop
            fsA.Close()
        Finally
            ' Disposing in Finally closes the reader even when a helper throws partway through the
            ' file.
            If Not (fsA Is Nothing) Then CType(fsA, System.IDisposable).Dispose()
        End Try

    End Sub
    '---------Code Check Permission User-------------
    Private Sub CleckPermission()
        '--------------กำหนดค่าเริ่มต้นของ myConn ให้เท่ากับ Type Database ของเครื่อง------------------
        Select Case myDatabasetype
            ' myDatabasetype selects the provider: 0 is OleDb, 1 is SqlClient and 2 is MySQL. The
            ' shared myConn and myCmd are replaced with new objects of that provider each time.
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
        Dim mStrSql As String = ""
        Dim mFormName As String = Me.Name
        Dim mUserParam As String = "@Usercode"
        Dim mFormParam As String = "@Formname"
        If myDatabasetype = 0 Then
            ' OleDb binds "?" placeholders by position, not by name. The two AddWithValue calls
            ' below must therefore stay in the order Usercode then Formname to match the SQL.
            mUserParam = "?"
            mFormParam = "?"
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mStrSql = "Select * From Permission Where Usercode=" & mUserParam & " "
            mStrSql = mStrSql & "And Formname=" & mFormParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrSql
                .Connection = myConn
                .Parameters.Clear()
                ' Appending "" turns a Nothing user code into an empty string, so a parameter
                ' value is always supplied.
                .Parameters.AddWithValue("@Usercode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mFormName)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. HasRows is false when no row matches the user
            ' and form name, and then the "Y" defaults remain.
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
            ' On any failure the message is the localized error prefix plus the exception text.
            ' The permission flags keep whatever values they had before the failure.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Resets the form to by-day mode, the same layout RadioButton1_Click sets: only the two
        ' date labels and date pickers show, and both dates are set to today.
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
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" previews the report and any other value opens the report designer. Each path first
    ''' checks its own permission flag and returns silently when that flag is "N".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        '---------------------------------------------------------------------------
        '                             variable DataSet
        '---------------------------------------------------------------------------
        Dim mDataSet As DataSet
        '---------------------------------------------------------------------------
        '                               Variable report
        '---------------------------------------------------------------------------
        Dim mReport As String
        Dim mCondition As String
        '-------------------------------------------------------------------------------
        '                                       variable Connection Database
        '-------------------------------------------------------------------------------
        ' Type Database Connection OleDb, SqlClient or MySql
        '---------------------------------------------------
        Select Case myDatabasetype
            ' The connection is rebuilt for the configured provider. The SELECT commands below are
            ' attached to it, so it must be open before any Fill.
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mCodeParam As String = "@Code"
        ' As in CleckPermission, OleDb needs the positional "?" placeholder. The other providers
        ' use the named @Code, which the AddWithValue calls below supply.
        If myDatabasetype = 0 Then mCodeParam = "?"
        '--------------------------------------------------
        Dim mReportMaster As New Stimulsoft.Report.StiReport
        Dim mSQLMaster As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            '-------------------------------------------------------------------------
            '                         Check Connection Database
            '-------------------------------------------------------------------------
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------------------------------------------------------------
            '                      Seek Data
            '-------------------------------------------------------------------------
            If RadioButton1.Checked = True Then
                ' Report layout files are looked up by fixed name in myReportPath. Each mode has
                ' its own .mrt file.
                mReport = myReportPath & "\" & "Rep_returntoolbyday.mrt"
                ' The condition text is passed to the report as ShowCondition. It has the form
                ' "<Label1 text>: <begin>  <Label2 text>: <end>", so it follows the language
                ' applied to the labels.
                mCondition = Label1.Text &
                    ": " & TxtBeginday.Text & "  " & Label2.Text &
                    ": " & TxtEndday.Text & ""


                '----------สั่งให้ Select  View_returntool จาก Quey
                mSQLMaster = "Select * From View_returntool "
                mSQLMaster = mSQLMaster &
                   " Where Days Between " &
                   SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                ' Rows are sorted by Days and then Docno. The report receives them already in date
                ' and document order.
                mSQLMaster = mSQLMaster & "Order By Days,Docno"


                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQLMaster, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQLMaster, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQLMaster, myConn)
                End Select

                mDataSet = New DataSet
                ' The table is named View_returntool in every mode, so all three report files can
                ' bind to the same data source name.
                myAdapter.Fill(mDataSet, "View_returntool")
                ' Only preview stops on an empty result and shows the not-found message. Design
                ' goes on with an empty table so the layout can still be edited. The Exit Sub
                ' still runs the Finally block.
                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_returntool").Rows.Count() = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReportMaster.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                '-------Load Report-----------
                mReportMaster.Load(mReport)
                ' The report is compiled after Load and before the variables are assigned. The
                ' Companyname, Printname and ShowCondition values are then set on the compiled
                ' report and the data is registered.
                mReportMaster.Compile()
                mReportMaster("Companyname") = myCompanyName
                mReportMaster("Printname") = myUserName
                mReportMaster("ShowCondition") = mCondition
                mReportMaster.RegData(mDataSet)

                If mChkprintdata = "P" Then
                    mReportMaster.Show()
                Else
                    mReportMaster.Design()
                End If
            End If

            '--------เลือกแบบ บอกรายงานบุคคลกับเวลา

            If RadioButton2.Checked = True Then
                mReport = myReportPath & "\" & "Rep_returntoolbyperson.mrt"
                ' Same as the by-day condition, with Label3 and the person code appended. When the
                ' code is empty, the condition ends with an empty value.
                mCondition = Label1.Text &
                    ": " & TxtBeginday.Text & "  " & Label2.Text &
                    ": " & TxtEndday.Text & "  " & Label3.Text &
                    ": " & TxtCode1.Text & ""


                '----------สั่งให้ Select  View_returntool จาก Quey
                mSQLMaster = "Select * From View_returntool "
                mSQLMaster = mSQLMaster &
                   " Where Days Between" &
                   SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                '--------- Where Day Between
                If TxtCode1.Text <> "" Then
                    mSQLMaster = mSQLMaster & " And Personcode =" & mCodeParam
                End If
                mSQLMaster = mSQLMaster & " Order By Days,Docno "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQLMaster, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQLMaster, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQLMaster, myConn)
                End Select
                ' The value is added under the name @Code. For OleDb this is the only parameter,
                ' so its position matches the single "?" in the query.
                If TxtCode1.Text <> "" Then myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode1.Text)

                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "View_returntool")
                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_returntool").Rows.Count() = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReportMaster.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                '-------Load Report-----------
                mReportMaster.Load(mReport)
                mReportMaster.Compile()
                mReportMaster("Companyname") = myCompanyName
                mReportMaster("Printname") = myUserName
                mReportMaster("ShowCondition") = mCondition
                mReportMaster.RegData(mDataSet)

                If mChkprintdata = "P" Then
                    mReportMaster.Show()
                Else
                    mReportMaster.Design()
                End If

            End If

            '------------ เลือกแบบ บอกรายงานตามรหัสเครื่องมือ------------

            If RadioButton3.Checked = True Then
                mReport = myReportPath & "\" & "Rep_returntoolbycode.mrt"
                ' Same pattern as the person mode, but it uses Label4 and filters on Toolcode.
                mCondition = Label1.Text &
                    ": " & TxtBeginday.Text & "  " & Label2.Text &
                    ": " & TxtEndday.Text & "  " & Label4.Text &
                    ": " & TxtCode1.Text & ""


                '----------สั่งให้ Select  View_returntool จาก Quey
                mSQLMaster = "Select * From View_returntool "
                mSQLMaster = mSQLMaster &
                  " Where Days Between " &
                  SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                ' An empty tool code returns all tools in the date range. Otherwise the Toolcode
                ' filter is bound to TxtCode1 through @Code, just as in the person mode.
                If TxtCode1.Text <> "" Then
                    mSQLMaster = mSQLMaster & " And Toolcode =" & mCodeParam & " "
                End If
                mSQLMaster = mSQLMaster & "Order By Days,Docno"


                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQLMaster, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQLMaster, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQLMaster, myConn)
                End Select
                If TxtCode1.Text <> "" Then myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode1.Text)

                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "View_returntool")
                If mChkprintdata = "P" Then
                    If mDataSet.Tables("View_returntool").Rows.Count() = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mReportMaster.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                '-------Load Report-----------
                mReportMaster.Load(mReport)
                mReportMaster.Compile()
                mReportMaster("Companyname") = myCompanyName
                mReportMaster("Printname") = myUserName
                mReportMaster("ShowCondition") = mCondition
                mReportMaster.RegData(mDataSet)

                If mChkprintdata = "P" Then
                    mReportMaster.Show()
                Else
                    mReportMaster.Design()
                End If
            End If
            ' The connection is closed here and again in Finally. Finally also runs after an error
            ' or an early Exit Sub, so the shared myConn is closed and the cursor is restored on
            ' every path.
            myConn.Close()
        Catch myException As Exception
            ' Any failure, including a missing .mrt file or a compile error, is reported with the
            ' localized error prefix and the exception message.
            MessageBox.Show(mErrorMsg & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The lookup dialog depends on the mode: person codes in by-person mode, tool codes in by-tool
    ''' mode. In by-day mode the button does nothing, and it is hidden there anyway.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton2.Checked = True Then
            Dim DialogForm As New Frm_seekpersoncode
            DialogForm.Location = New System.Drawing.Point(129, 101)
            DialogForm.ShowDialog(Me)
            ' The chosen code comes back through the shared myFormParameterStrA. A blank or
            ' whitespace result leaves the current TxtCode1 unchanged.
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If

        If RadioButton3.Checked = True Then
            Dim DialogForm As New Frm_seektoolcode
            DialogForm.Location = New System.Drawing.Point(129, 101)
            DialogForm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If
    End Sub
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' By-day mode hides the code entry and its seek button; PrintData's first branch reads
        ' only the two dates.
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
    ''' By-person mode shows Label3 with the code box. The code is cleared so a tool code left from
    ''' the by-tool mode is not used as a person filter.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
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
    ''' By-tool mode shows Label4 instead of Label3. It also clears the code so a person code is not
    ''' sent as a Toolcode filter.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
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
