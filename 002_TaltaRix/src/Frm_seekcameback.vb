' Search dialog for Camebackhead header records. The user picks one of five radio-button modes: a
' date range, or a text match on Apname, Apcode, Docno or Refdoc. SeekData then fills the grid
' with the matching rows, ordered by Days and Docno. Load builds and applies the language file,
' resets the inputs, and searches at once when mySeekauto is "Y". Double-clicking a row puts its
' Docno in the shared myFormParameterStrA and closes the form, and keyboard shortcuts reach the
' same ClearText and SeekData methods as the toolbar and button.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors

Public Class Frm_seekcameback
    ''' <summary>
    ''' Default error-message prefix; SetLanguage replaces it when the language file has a MSG line
    ''' whose second field is ERR.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekcameback_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab to move back;
        ' F4, F7 and F9 do the same as Clear, Search and Exit.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frmLang As New Frm_language
                frmLang.Location = New Point(129, 101)
                frmLang.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_seekcameback_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character handled, because KeyDown has already turned that key into a
        ' Tab.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub
    Private Sub Frm_seekcameback_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file is created from the controls before SetLanguage reads it; ClearText
        ' then selects the date mode with both dates set to now, so an automatic search covers
        ' today only.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' Emptied so that a value left by earlier use does not look like a selection from this
        ' form.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            SeekData()
        End If

    End Sub
    Public Sub SetLanguage()
        ' Reads Language\<form name>.ns beside the executable; if it is absent, the designer texts
        ' stay.
        Dim strfilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(strfilename) Then
            Exit Sub
        End If
        Dim sLine As String
        Dim strAry() As String
        Dim StrKey As String
        Using oRead As System.IO.StreamReader = System.IO.File.OpenText(strfilename)
            sLine = oRead.ReadLine
            Do While Not sLine Is Nothing
                ' Each line is comma-separated, with a control-kind key in the first field; the
                ' whole field array goes to the matching ShowLang helper, and lines with unlisted
                ' keys are skipped.
                strAry = Split(sLine, ",")
                StrKey = Trim(strAry(0))
                If StrKey = "LAB" Or StrKey = "BTN" Or StrKey = "CHB" Or StrKey = "TOT" Or StrKey = "GRB" Or StrKey = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strAry)
                End If
                If StrKey = "RBT" Then
                    ShowLangRadio(Me, TabControl, strAry)
                End If
                If StrKey = "CMB" Then
                    ShowLangCombo(Me, TabControl, strAry)
                End If
                If StrKey = "FRM" Then
                    ShowLangForm(Me, strAry)
                End If
                If StrKey = "TST" Or StrKey = "TSP" Then
                    ShowLangToolStrip(Me, strAry)
                End If
                If StrKey = "GRD" Then
                    ShowLangGrid(Me, GridView, strAry)
                End If
                If StrKey = "MSG" Then
                    If strAry(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strAry(1), strAry)
                    End If
                End If
                sLine = oRead.ReadLine
                ' Trim turns the Nothing returned at end of file into an empty string, so this
                ' check ends the loop there and also at the first blank line, ignoring any lines
                ' after it.
                If Trim(sLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            oRead.Close()
        End Using

    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Setting Checked in code raises no Click for RadioButton1, and unchecking another mode
        ' runs that mode's CheckedChanged handler, which hides the date fields, so the visibility
        ' is set explicitly below.
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.DateTime = Now
        TxtEndday.DateTime = Now
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
        TxtSeek.Text = ""

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handled on Click rather than CheckedChanged; the other four modes' CheckedChanged handlers
    ''' also run when those buttons are unchecked, and they hide the date fields.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    ''' <summary>
    ''' Each text mode hides the date range and shows the single search box; this handler runs both
    ''' when the button is checked and when it is unchecked.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        ' The shared connection object is rebuilt for the configured engine: 0 is OleDb, 1 is
        ' SqlClient and 2 is MySQL.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim strSQL As String = ""
        Dim strdocno As String = ""
        Dim strParam As String = "@SeekText"
        ' OleDb uses positional ? markers instead of named parameters, and the same text serves as
        ' the parameter name when the value is added.
        If myDatabasetype = 0 Then strParam = "?"

        If RadioButton1.Checked = True Then
            strSQL = "Select * From Camebackhead Where "
            ' Only the date mode builds its values into the SQL text, through SeekDate; the text
            ' modes pass TxtSeek as a parameter.
            strSQL &= "Days Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
            strSQL &= " Order By Days,Docno"
        End If
        If RadioButton2.Checked = True Then
            strSQL = "Select * From Camebackhead "
            strSQL &= "Where Apname Like " & strParam & " "
            strSQL &= " Order By Days,Docno"
        End If
        If RadioButton3.Checked = True Then
            strSQL = "Select * From Camebackhead  "
            strSQL &= "Where Apcode Like " & strParam & " "
            strSQL &= " Order By Days,Docno"

        End If
        If RadioButton4.Checked = True Then
            strSQL = "Select * From Camebackhead  "
            strSQL &= "Where Docno Like " & strParam & " "
            strSQL &= " Order By Days,Docno"

        End If
        If RadioButton5.Checked = True Then
            strSQL = "Select * From Camebackhead  "
            strSQL &= "Where Refdoc Like " & strParam & " "
            strSQL &= " Order By Days,Docno"

        End If
        Try
            With myConn
                ' The connection string can only be changed on a closed connection, so an open one
                ' is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(strSQL, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strSQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSQL, myConn)
            End Select
            ' The search text is wrapped in % for a contains match. Typing AB gives %AB%, which
            ' matches AB01 or XAB, while an empty box gives %%, which matches every non-null
            ' value.
            If Not RadioButton1.Checked Then myAdapter.SelectCommand.Parameters.AddWithValue(strParam, "%" & TxtSeek.Text & "%")
            Dim ds As New DataSet
            ' Each search fills a new DataSet and replaces the grid source, so earlier results are
            ' not merged in.
            myAdapter.Fill(ds, "Camebackhead")
            GridControl.DataSource = ds.Tables("Camebackhead")
            myConn.Close()
        Catch ex As Exception
            ' Any failure, including the empty query left when no mode is checked, closes the
            ' connection and shows the error text.
            If myConn IsNot Nothing Then myConn.Close()
            MessageBox.Show(Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' The chosen document number goes back to the caller through this shared field. Load
        ' clears it, and so does the language form that Ctrl+L opens, so closing without a
        ' double-click leaves it empty.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        ' The form closes even when the grid has no rows, leaving the shared field unchanged.
        Me.Close()
    End Sub
End Class
