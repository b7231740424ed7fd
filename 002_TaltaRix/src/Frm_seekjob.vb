' Lets the user search job records, either by a date range or by a text match on one of several
' columns, and pick one to hand back its document number. On load it builds the language file,
' applies translated captions from a per-form .ns file, resets the inputs and runs the search at
' once when mySeekauto is "Y". SeekData builds a SELECT from the checked radio button plus
' optional status and person filters, which it picks from the text in TxtChkFrm when myJobprocess
' is "Y". It collects values through AddParam and binds them through SetParams on the provider
' that matches myDatabasetype. Double-clicking a row stores its Docno in the shared
' myFormParameterStrA, which Load clears first, so the caller can read it after the form closes.
Imports System.Data.SqlClient
Imports MySql.Data
Imports System.Data
Imports System.Drawing.Color

Public Class Frm_seekjob
    ''' <summary>
    ''' Default error prefix, which SetLanguage replaces when the language file has an MSG line
    ''' whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekjob_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before SetLanguage, which reads this form's .ns file from the Language folder.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        Call ClearText()
        ' Cleared so that closing the form without choosing a row returns an empty result to the
        ' caller.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then Call SeekData()
    End Sub

    Sub SetLanguage()
        ' For example, the path ends in \Language\Frm_seekjob.ns. Without that file the designer
        ' captions stay as they are.
        Dim filenamestr As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(filenamestr) Then Exit Sub

        Dim SR As System.IO.StreamReader = System.IO.File.OpenText(filenamestr)
        Try
            Dim mText As String
            Dim mStr As String
            Dim objstr As String()
            mText = SR.ReadLine
            Do Until mText Is Nothing
                ' Each line is comma-separated, and its first field is a control-type tag that
                ' decides which ShowLang helper receives the whole split line.
                objstr = Split(mText, ",")
                mStr = Trim(objstr(0))
                If mStr = "LAB" Or mStr = "BTN" Or mStr = "CHB" Or mStr = "TOT" Or mStr = "GRB" Or mStr = "TAB" Then
                    myModule.ShowLangText(Me, TabControl, ToolTip, objstr)
                End If
                If mStr = "RBT" Then myModule.ShowLangRadio(Me, TabControl, objstr)
                If mStr = "CMB" Then myModule.ShowLangCombo(Me, TabControl, objstr)
                If mStr = "FRM" Then myModule.ShowLangForm(Me, objstr)
                If mStr = "TST" Or mStr = "TSP" Then myModule.ShowLangToolStrip(Me, objstr)
                If mStr = "GRD" Then myModule.ShowLangGrid(Me, GridView, objstr)
                If mStr = "MSG" Then If objstr(1) = "ERR" Then mErrorMsg = myModule.ShowLangMSG(objstr(1), objstr)
                mText = SR.ReadLine
                ' A blank line ends reading, so later lines are ignored. Trim of Nothing returns
                ' an empty string, so reaching the end of the file also exits here.
                If Trim(mText).Length = 0 Then Exit Do
            Loop
            ' The Finally block still releases the reader if a helper throws before this Close.
            SR.Close()
        Finally
            If Not (SR Is Nothing) Then
                SR.Dispose()
            End If
        End Try
    End Sub

    Private Sub Frm_seekjob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward with a simulated Tab, and Up sends Shift+Tab to move
        ' back. F4 resets the inputs and F9 closes the form.
        If e.KeyCode = Keys.Enter Then
            Call SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            Call SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            Call SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        ' Ctrl+L puts this form's name in myFormParameterStrA and opens the language editor
        ' modally, except when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seekjob_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Return character as handled so it is not passed on after KeyDown has already
        ' turned Enter into a Tab.
        If e.KeyChar = ChrW(Keys.Return) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form to date-range mode, with today as both the start and the end date.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
        TxtChkFrm.Visible = False
        ' The person code box is shown only for "Frm_RC" and "Frm_PD", the two callers for which
        ' SeekData adds a Personcode filter.
        If TxtChkFrm.Text = "Frm_RC" Then   'ดึงจากเมนูย่อยต้องโชว์ รพ. ราย proesss
            TxtPerson.Visible = True
            LbPerson.Visible = True
        ElseIf TxtChkFrm.Text = "Frm_PD" Then
            TxtPerson.Visible = True
            LbPerson.Visible = True
        Else
            TxtPerson.Visible = False
            LbPerson.Visible = False
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Date-range mode shows the two date pickers and hides the free-text box.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    ''' <summary>
    ''' Radio buttons 2 to 6 all show the same text box. SeekData decides the column: 2 Machineno, 3
    ''' Docno, 4 Arname, 5 Currstatus, 6 Artel/Arfax/Armobile.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    Private Function AddParam(ByVal mParams As List(Of KeyValuePair(Of String, String)), ByVal mName As String, ByVal mValue As String) As String
        mParams.Add(New KeyValuePair(Of String, String)("@" & mName, mValue))
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    ''' <summary>
    ''' Adds one provider-specific parameter per collected pair, all with string values, to the
    ''' given command and returns that same command.
    ''' </summary>
    Private Function SetParams(ByVal mCmd As System.Data.Common.DbCommand, ByVal mParams As List(Of KeyValuePair(Of String, String))) As System.Data.Common.DbCommand
        For Each mParam As KeyValuePair(Of String, String) In mParams
            Dim mPar As System.Data.Common.DbParameter = mCmd.CreateParameter()
            mPar.ParameterName = mParam.Key
            mPar.Value = mParam.Value
            mCmd.Parameters.Add(mPar)
        Next
        Return mCmd
    End Function

    Private Sub SeekData()
        ' The connection class follows myDatabasetype. Any other value leaves myConn as it was.
        Select Case myDatabasetype
            Case 0 ' Access
                myConn = New OleDb.OleDbConnection
            Case 1 ' Sql Server
                myConn = New SqlConnection
            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mStr, mPersonFilter, mStatusFilter, mSql As String
        Dim mParams As New List(Of KeyValuePair(Of String, String))
        mStr = ""
        mStatusFilter = ""
        mPersonFilter = ""
        ' Status and person filters apply only when myJobprocess is "Y", and the calling form's
        ' name in TxtChkFrm selects them. A person filter also switches the source from Jobhead to
        ' View_jobperson.
        If myJobprocess = "Y" Then
            If TxtChkFrm.Text = "Frm_calling" Then      'ดึงจากเมนูย่อยต้องโชว์ rc approve
                mStatusFilter = " (Currstatus='CL' Or Currstatus='RC' Or Currstatus='C1' Or Currstatus='C2') "
            ElseIf TxtChkFrm.Text = "Frm_jobbill" Then
                mStatusFilter = " (Currstatus='CL' Or Currstatus='RC' Or Currstatus='C1' Or Currstatus='C2' Or Currstatus='WC') "
            ElseIf TxtChkFrm.Text = "Frm_EA" Then
                mStatusFilter = " (Currstatus='BJ') "
            ElseIf TxtChkFrm.Text = "Frm_PD" Then   'ดึงจากเมนูย่อยต้องโชว์ รพ. รายjob
                mStatusFilter = " (Currstatus='QT'  Or Currstatus='EA') "
                mPersonFilter = " (Personcode =" & AddParam(mParams, "pPerson", TxtPerson.Text) & ") "
            ElseIf TxtChkFrm.Text = "Frm_RC" Then   'ดึงจากเมนูย่อยต้องโชว์ รพ. รายjob
                mStatusFilter = " (Currstatus='PD'  Or Currstatus='PR') "
                mPersonFilter = " (Personcode =" & AddParam(mParams, "pPerson", TxtPerson.Text) & ") "
            End If
        End If
        ' Each mode builds source, then person filter, then status filter, then its own condition,
        ' then the sort. Example: Frm_RC, radio 3 and text J01 on SQL Server give "Select * From
        ' View_jobperson Where (Personcode =@pPerson) And (Currstatus='PD' Or Currstatus='PR') And
        ' Docno Like @pSeek Order By Days,Docno" with @pSeek = "%J01%".
        If RadioButton1.Checked = True Then
            If mPersonFilter = "" Then
                mSql = "Select * From Jobhead Where "
            Else
                mSql = "Select * From View_jobperson Where " & mPersonFilter & "  And "
            End If
            If mStatusFilter <> "" Then mSql = mSql & mStatusFilter & "  And "
            ' SeekData embeds the date bounds as literal text through SeekDate rather than as
            ' parameters. Between includes both ends.
            mSql = mSql & " Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
            mSql = mSql & " Order By Days,Docno"
        End If
        If RadioButton2.Checked = True Then
            If mPersonFilter = "" Then
                mSql = "Select * From Jobhead Where "
            Else
                mSql = "Select * From View_jobperson Where " & mPersonFilter & "  And "
            End If
            If mStatusFilter <> "" Then mSql = mSql & mStatusFilter & " And "
            ' The value is wrapped in % on both sides, so this is a contains match. Empty text
            ' gives "%%", which matches every non-null value.
            mSql = mSql & " Machineno Like " & AddParam(mParams, "pSeek", "%" & TxtSeek.Text & "%") & "  Order By Days,Docno"
        End If
        If RadioButton3.Checked = True Then
            If mPersonFilter = "" Then
                mSql = "Select * From Jobhead Where "
            Else
                mSql = "Select * From View_jobperson Where " & mPersonFilter & "  And "
            End If
            If mStatusFilter <> "" Then mSql = mSql & mStatusFilter & "  And  "
            mSql = mSql & "  Docno Like " & AddParam(mParams, "pSeek", "%" & TxtSeek.Text & "%") & "  Order By Days,Docno"
        End If
        If RadioButton4.Checked = True Then
            If mPersonFilter = "" Then
                mSql = "Select * From Jobhead Where "
            Else
                mSql = "Select * From View_jobperson Where " & mPersonFilter & "  And "
            End If
            If mStatusFilter <> "" Then mSql = mSql & mStatusFilter & "  And  "
            mSql = mSql & " Arname Like " & AddParam(mParams, "pSeek", "%" & TxtSeek.Text & "%") & "  Order By Days,Docno"
        End If
        If RadioButton5.Checked = True Then
            If mPersonFilter = "" Then
                mSql = "Select * From Jobhead Where "
            Else
                mSql = "Select * From View_jobperson Where " & mPersonFilter & "  And "
            End If
            If mStatusFilter <> "" Then mSql = mSql & mStatusFilter & " And "
            mSql = mSql & " Currstatus Like " & AddParam(mParams, "pSeek", "%" & TxtSeek.Text & "%") & "  Order By Days,Docno"
        End If
        If RadioButton6.Checked = True Then
            If mPersonFilter = "" Then
                mSql = "Select * From Jobhead Where "
            Else
                mSql = "Select * From View_jobperson Where " & mPersonFilter & "  And "
            End If
            If mStatusFilter <> "" Then mSql = mSql & mStatusFilter & " And "
            ' The same text is bound three times under separate names, because each positional "?"
            ' in Access needs its own entry in the list.
            mSql = mSql & " (Artel Like " & AddParam(mParams, "pSeek1", "%" & TxtSeek.Text & "%") & " "
            mSql = mSql & " Or Arfax Like " & AddParam(mParams, "pSeek2", "%" & TxtSeek.Text & "%") & "  "
            mSql = mSql & " Or Armobile Like " & AddParam(mParams, "pSeek3", "%" & TxtSeek.Text & "%") & ")  "
            mSql = mSql & "  Order By Days,Docno"
        End If

        Try
            With myConn
                ' Closes any connection left open, then reopens it with the shared connection
                ' string.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0 ' Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = SetParams(New OleDb.OleDbCommand(mSql, myConn), mParams)
                Case 1 ' Sql Server
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = SetParams(New SqlCommand(mSql, myConn), mParams)
                Case 2 'MySql
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = SetParams(New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn), mParams)
            End Select
            Dim objds As DataSet = New DataSet()
            ' The result table is named Jobhead even when the rows come from View_jobperson, and
            ' the grid binds to that table.
            myAdapter.Fill(objds, "Jobhead")
            GridControl.DataSource = objds.Tables("Jobhead")
            myConn.Close()
        Catch ex As Exception
            ' On any failure the connection is closed and the error text is shown. The grid keeps
            ' its previous data.
            If myConn IsNot Nothing Then myConn.Close()
            MessageBox.Show(Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' With no rows the form closes without setting the result. Otherwise the focused row's
        ' Docno becomes the value the caller reads.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        Me.Close()
    End Sub

End Class
