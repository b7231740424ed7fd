' Prints or designs receipt reports from the View_recvtool view in one of three modes: date range
' only, date range plus an Apcode filter, or date range plus a Toolcode filter. On load the form
' applies its language file, reads the user's Permission row to set the print and design flags,
' and then resets the inputs. The toolbar buttons and the F4, F5, F6 and F9 keys call ClearText,
' PrintData("P"), PrintData("D") and Close. It shares global state with the rest of the program:
' myConn, myCmd, myAdapter and mySqldr are replaced here, chosen by myDatabasetype, and lookup
' dialogs hand their result back through myFormParameterStrA.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Stimulsoft.Report
Imports MySql.Data.MySqlClient
Public Class Frm_reprecvtool
    ''' <summary>
    ''' Permission flags start as "Y" and are overwritten only when CleckPermission finds a matching
    ''' Permission row. PrintData reads mCanprint and mCandesign before it does any work.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False

    ''' <summary>
    ''' Default messages, which SetLanguage replaces when the language file has MSG lines keyed
    ''' WAN1, WAN2, DUP, NFD or ERR. mErrorMsg is used as a prefix in front of exception text.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Enter and Down send Tab and Up sends Shift+Tab (the "+" prefix means Shift in SendKeys), so
    ''' the arrow keys move focus between input controls in tab order.
    ''' </summary>
    Private Sub Frm_reprecvtool_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If

        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If

        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

        If e.KeyCode = Keys.F12 Then
            ' F12 replaces the caption with whatever SwitchMode returns for the current caption.
            Me.Text = SwitchMode(Me.Text)
        End If

        ' Ctrl+L opens the language dialog unless myVersion is "SS". The form's name reaches that
        ' dialog through the shared myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If Not myVersion = "SS" Then
                myFormParameterStrA = Me.Name
                Dim langfrm As New Frm_language
                langfrm.Location = New Point(129, 101)
                langfrm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub


    Private Sub Frm_reprecvtool_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, so only the Tab that KeyDown already sent takes
        ' effect.
        If e.KeyChar = ChrW(13) Then : e.Handled = True : End If
    End Sub

    Private Sub Frm_reprecvtool_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The language file is created and applied before Me.Text is captured, so mFormtext holds
        ' the translated caption. Permissions are read before ClearText sets up the default mode.
        CreateLanguageFileNoGrid(Me, TabControl)

        SetLanguage()

        mFormtext = Me.Text

        CleckPermission()
        ClearText()

    End Sub

    ''' <summary>
    ''' Reads StartupPath\Language\&lt;form name&gt;.ns. Each line is split on commas and its first
    ''' field is a tag that picks the helper to apply it; for example, a line beginning "MSG,NFD"
    ''' sets mNotFoundMsg through ShowLangMSG. If the file is missing, every default caption and
    ''' message stays as it is.
    ''' </summary>
    Private Sub SetLanguage()

        Dim langfr As String = System.Windows.Forms.Application.StartupPath & "\Language\" & Me.Name & ".ns" 'หาเส้นทาง

        If Not File.Exists(langfr) Then : Exit Sub : End If

        Dim objReader As StreamReader
        Dim tmpstr As String
        Dim txtstr As String
        Dim strword As String()

        objReader = File.OpenText(langfr)

        Try
            tmpstr = objReader.ReadLine
            Do While Not tmpstr Is Nothing
                strword = Split(tmpstr, ",")
                txtstr = Trim(strword(0))

                If txtstr = "LAB" Or txtstr = "BTN" Or _
                    txtstr = "CHB" Or txtstr = "TOT" Or txtstr = "GRB" Or txtstr = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strword)

                ElseIf txtstr = "RBT" Then
                    ShowLangRadio(Me, TabControl, strword)

                ElseIf txtstr = "CMB" Then
                    ShowLangCombo(Me, TabControl, strword)

                ElseIf txtstr = "FRM" Then
                    ShowLangForm(Me, strword)

                ElseIf txtstr = "TST" Or txtstr = "TSP" Then
                    ShowLangToolStrip(Me, strword)

                ElseIf txtstr = "MSG" Then
                    ' The second field names which message variable receives the text; an MSG line
                    ' with any other key is read and ignored.
                    If strword(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(strword(1), strword)
                    End If

                    If strword(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(strword(1), strword)
                    End If

                    If strword(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(strword(1), strword)
                    End If
                    If strword(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(strword(1), strword)
                    End If
                    If strword(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strword(1), strword)
                    End If

                End If

                ' The loop stops at end of file, because Trim of Nothing yields an empty string,
                ' and also at the first blank line, so any lines after a blank line are never
                ' applied.
                tmpstr = objReader.ReadLine
                If Trim(tmpstr).Length = 0 Then Exit Do

            Loop
            objReader.Close()
        Finally
            ' The Finally block disposes the reader even when a helper throws part way through the
            ' file.
            If objReader IsNot Nothing Then
                DirectCast(objReader, IDisposable).Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the shared myConn and myCmd with provider-specific objects: 0 for OleDb, 1 for
    ''' SqlClient, 2 for MySQL. For any other value the previous objects are kept.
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
            Case Else

        End Select

        Dim strSQL As String = ""
        Dim lFormname As String = Me.Name
        Dim lUserParam As String = "@Usercode"
        Dim lFormParam As String = "@Formname"

        If myDatabasetype = 0 Then
            ' OleDb binds "?" placeholders by position, not by name, so the order in which the
            ' parameters are added below (Usercode, then Formname) must match their order in the
            ' SQL.
            lUserParam = "?"
            lFormParam = "?"
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()

                .ConnectionString = myStrConn
                .Open()
            End With

            strSQL = "Select * From Permission Where Usercode=" & lUserParam & " "
            strSQL = strSQL & "And Formname=" & lFormParam

            With myCmd

                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", lFormname)
                mySqldr = .ExecuteReader
            End With

            ' When no row matches, the flags keep their "Y" defaults and both toolbar buttons stay
            ' enabled. Values are upper-cased, so a stored "n" also disables a button.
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
            ' On any failure the user sees mErrorMsg followed by the exception text, and the flags
            ' stay at whatever values they held.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form to the date-range mode: both dates are set to today, the code box is emptied
    ''' and hidden with its seek button, and the first radio button is checked and focused.
    ''' </summary>
    Private Sub ClearText()

        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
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
    ''' "P" shows the report preview; any other value opens the report designer. Each checked mode
    ''' builds a query on View_recvtool between the two dates ordered by Days and Docno, fills a
    ''' DataSet, loads and compiles the matching .mrt file, sets the Companyname, Printname and
    ''' ShowCondition variables, registers the data and then shows or designs the report.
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

        ' Only the connection is created here; each mode branch creates its own adapter for the
        ' same provider.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
            Case Else

        End Select

        Dim mySelectQuery As String = ""
        Dim myDs As DataSet
        Dim myReportfile As String
        Dim mCondition As String
        Dim myReport As New StiReport
        Dim tmpstr As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()

                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton1.Checked = True Then
                myReportfile = myReportPath & "\Rep_recvtoolbyday.mrt"
                ' ShowCondition joins label captions with the shown text of the date boxes. For
                ' example, captions "Begin" and "End" with dates A and B give "Begin: A  End: B".
                mCondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & TxtEndday.Text & ""

                tmpstr = "Select * From View_recvtool "
                ' SeekDate output is placed directly into the SQL, so it must give a date literal
                ' that the active provider accepts.
                tmpstr = tmpstr & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                tmpstr = tmpstr & "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(tmpstr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(tmpstr, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(tmpstr, myConn)
                    Case Else

                End Select

                myDs = New DataSet
                myAdapter.Fill(myDs, "View_recvtool")

                ' An empty result stops only the preview. Design mode still opens the designer
                ' with the empty DataSet, so the layout can be edited without any data.
                If mChkprintdata = "P" Then
                    If myDs.Tables("View_recvtool").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' The script language is set before Load and Compile. The variables are assigned
                ' after Compile, so they are set on the compiled report.
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportfile)
                myReport.Compile()

                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = mCondition

                ' The DataSet is registered with the report; its single table is named
                ' View_recvtool.
                myReport.RegData(myDs)

                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Apcode mode: the same date range, with an optional Apcode filter taken from TxtCode1
            ' and the Label3 caption added to the condition text.
            If RadioButton2.Checked = True Then
                myReportfile = myReportPath & "\Rep_recvtoolbyapcode.mrt"
                mCondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & TxtEndday.Text & "  " & Label3.Text & ": " & TxtCode1.Text & ""
                tmpstr = "Select *From View_recvtool "
                tmpstr = tmpstr & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                ' An empty code adds no filter, so every Apcode in the date range is reported. The
                ' parameter is added below under the same test, so the number of placeholders
                ' always matches the number of parameters.
                If Not TxtCode1.Text = "" Then
                    If myDatabasetype = 0 Then
                        tmpstr = tmpstr & "And Apcode =? "
                    Else
                        tmpstr = tmpstr & "And Apcode =@Code "
                    End If
                End If
                tmpstr = tmpstr & "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(tmpstr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(tmpstr, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(tmpstr, myConn)
                    Case Else

                End Select

                If Not TxtCode1.Text = "" Then
                    ' For OleDb the single "?" is bound by position, so the "@Code" name matters
                    ' only to the other providers.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode1.Text)
                End If

                myDs = New DataSet
                myAdapter.Fill(myDs, "View_recvtool")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_recvtool").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportfile)
                myReport.Compile()

                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = mCondition

                myReport.RegData(myDs)

                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' Toolcode mode works like Apcode mode but filters on Toolcode and uses the Label4
            ' caption in the condition text.
            If RadioButton3.Checked = True Then
                myReportfile = myReportPath & "\Rep_recvtoolbycode.mrt"
                mCondition = Label1.Text & ": " & TxtBeginday.Text & "  " & Label2.Text & ": " & TxtEndday.Text & "  " & Label4.Text & ": " & TxtCode1.Text & ""

                tmpstr = "Select *From View_recvtool "
                tmpstr = tmpstr & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                If Not TxtCode1.Text = "" Then
                    If myDatabasetype = 0 Then
                        tmpstr = tmpstr & "And Toolcode =? "
                    Else
                        tmpstr = tmpstr & "And Toolcode =@Code "
                    End If
                End If
                tmpstr = tmpstr & "Order By Days,Docno"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(tmpstr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(tmpstr, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(tmpstr, myConn)
                    Case Else

                End Select

                If Not TxtCode1.Text = "" Then
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode1.Text)
                End If

                myDs = New DataSet
                myAdapter.Fill(myDs, "View_recvtool")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_recvtool").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myReportfile)
                myReport.Compile()

                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = mCondition

                myReport.RegData(myDs)

                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If
            End If

            ' The early Exit Sub calls above still pass through Finally, so the cursor is always
            ' reset. Calling Close on a connection that is already closed does not throw in
            ' ADO.NET.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the lookup dialog for the current mode. The selection comes back through the shared
    ''' myFormParameterStrA, and only a non-blank value replaces TxtCode1.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton2.Checked = True Then
            Dim mySeekFrm As New Frm_seekapcode
            mySeekFrm.Location = New Point(129, 101)
            mySeekFrm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If

        If RadioButton3.Checked = True Then
            Dim mySeekFrm As New Frm_seektoolcode
            mySeekFrm.Location = New Point(129, 101)
            mySeekFrm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If
    End Sub

    Private Sub BtnSeek2_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Date-only mode hides the code box, its seek button and both code captions. It does not clear
    ''' TxtCode1, which PrintData ignores in this mode.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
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
    ''' Shows the code box with the Apcode caption (Label3) and clears the box, so a code entered in
    ''' another mode is not carried into this filter.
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
    ''' Shows the code box with the Toolcode caption (Label4) and clears the box for the same
    ''' reason.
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
