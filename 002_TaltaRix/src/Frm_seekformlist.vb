' A lookup dialog that searches the Formlist table either by form name or by the form caption in
' the current language, and hands the chosen form name back through the shared myFormParameterStrA
' when a grid row is double-clicked. On load it clears that shared value, shows only the caption
' column matching myLanguage, applies localized texts from a .ns file, and searches at once when
' mySeekauto is "Y". SeekData picks connection, command and adapter classes from myDatabasetype
' and binds the result table to the grid. Key handling turns Enter and arrows into focus moves and
' maps F4, F7 and F9 to clear, search and close.
Option Explicit On
Public Class Frm_seekformlist
    ''' <summary>
    ''' Prefix shown before exception messages in SeekData; SetLanguage replaces it when the
    ''' language file has an MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

#Region "SysEvent"
    Private Sub Frm_seekformlist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        ' Starts empty so that closing without a double-click returns an empty string to the
        ' caller, although Ctrl+L later writes Me.Name into the same variable.
        myFormParameterStrA = ""
        ' For a myLanguage other than TH, EN or OT, none of these blocks runs and the columns keep
        ' their designer visibility.
        If myLanguage = "TH" Then
            GridView.Columns.ColumnByFieldName("FormtextTH").Visible = True
            GridView.Columns.ColumnByFieldName("FormtextEN").Visible = False
            GridView.Columns.ColumnByFieldName("FormtextOT").Visible = False
        End If

        If myLanguage = "EN" Then
            GridView.Columns.ColumnByFieldName("FormtextTH").Visible = False
            GridView.Columns.ColumnByFieldName("FormtextEN").Visible = True
            GridView.Columns.ColumnByFieldName("FormtextOT").Visible = False
        End If

        If myLanguage = "OT" Then
            GridView.Columns.ColumnByFieldName("FormtextTH").Visible = False
            GridView.Columns.ColumnByFieldName("FormtextEN").Visible = False
            GridView.Columns.ColumnByFieldName("FormtextOT").Visible = True
        End If
        SetLanguage()
        If mySeekauto = "Y" Then SeekData()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Sub SetLanguage()
        ' The file is StartupPath\Language\<form name>.ns, made of comma-separated lines whose
        ' first field selects the helper that applies the rest.
        Dim mFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim str As String
        Dim strSplit() As String
        Dim strArea As String
        ' Without the file, the designer texts and the default error prefix stay in place.
        If Not System.IO.File.Exists(mFileName) Then Exit Sub
        Using myStream As System.IO.StreamReader = System.IO.File.OpenText(mFileName)
            str = myStream.ReadLine
            Do Until str Is Nothing
                strSplit = Split(str, ",")
                strArea = Trim(strSplit(0))
                If strArea = "LAB" Or strArea = "BTN" Or strArea = "CHB" Or strArea = "TOT" Or strArea = "GRB" Or strArea = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strSplit)
                End If
                If strArea = "RBT" Then ShowLangRadio(Me, TabControl, strSplit)
                If strArea = "CMB" Then ShowLangCombo(Me, TabControl, strSplit)
                If strArea = "FRM" Then ShowLangForm(Me, strSplit)
                If strArea = "TST" Or strArea = "TSP" Then ShowLangToolStrip(Me, strSplit)
                If strArea = "GRD" Then ShowLangGrid(Me, GridView, strSplit)
                If strArea = "MSG" Then
                    If strSplit(1) = "ERR" Then mErrorMsg = ShowLangMSG(strSplit(1), strSplit)
                End If
                str = myStream.ReadLine
                ' At end of file ReadLine returns Nothing and Trim turns it into an empty string,
                ' so this also ends the loop; any lines after a blank line are never read.
                If Trim(str).Length = 0 Then Exit Do
            Loop
            myStream.Close()
        End Using
    End Sub

#End Region

#Region "Event เกี่ยวข้องกับ testchartbox"

    Private Sub ClearText()
        TxtSeek.Text = ""
        ' Clearing always returns to caption search mode.
        RadioButton2.Checked = True
        RadioButton2.Focus()
    End Sub
    Private Sub Frm_seekformlist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down send Tab and Up sends Shift+Tab, so the keyboard walks through the
        ' controls in tab order.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        Else
            If e.KeyCode = Keys.Down Then
                System.Windows.Forms.SendKeys.SendWait("{Tab}")
            Else
                If e.KeyCode = Keys.Up Then
                    System.Windows.Forms.SendKeys.SendWait("+{Tab}")
                Else
                    If e.KeyCode = Keys.F4 Then ClearText()
                    If e.KeyCode = Keys.F7 Then SeekData()
                    If e.KeyCode = Keys.F9 Then Close()
                    ' Comparison binds tighter than And, so this tests Control together with
                    ' KeyCode = L; the language dialog reads the form name from
                    ' myFormParameterStrA and is skipped when myVersion is "SS".
                    If e.Control And e.KeyCode = Keys.L Then
                        If myVersion <> "SS" Then
                            myFormParameterStrA = Me.Name
                            Dim _Language As New Frm_language
                            _Language.Location = New Point(129, 101)
                            _Language.ShowDialog()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Frm_seekformlist_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown already turned Enter into Tab, so the Enter character is marked handled and not
        ' passed on.
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; any other value leaves myConn and myCmd as
        ' they were.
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
        Dim myData As DataSet
        Dim sql As String = ""
        ' Wildcards on both sides make a contains match: typing cust gives %cust%, which matches
        ' any value containing cust; empty text gives %%, which matches every non-null value.
        Dim mSeekText As String = "%" & TxtSeek.Text & "%"
        ' When no SQL text is chosen (neither button checked, or an unknown language) the empty
        ' command fails and the Catch block reports it.
        If RadioButton1.Checked = True Then sql = "Select * From Formlist Where Formname Like @Seek Order By Formname"
        If RadioButton2.Checked = True Then
            If myLanguage = "TH" Then sql = "Select * From Formlist Where FormtextTH Like @Seek Order By FormtextTH"
            If myLanguage = "EN" Then sql = "Select * From Formlist Where FormtextEN Like @Seek Order By FormtextEN"
            If myLanguage = "OT" Then sql = "Select * From Formlist Where FormtextOT Like @Seek Order By FormtextOT"
        End If
        Try
            With myConn
                ' An already open shared connection is closed first so the current myStrConn is
                ' applied.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    ' OleDb uses positional ? placeholders, so @Seek is swapped in the text and
                    ' the parameter is matched by position, not by name.
                    Dim oleCmd As New System.Data.OleDb.OleDbCommand(sql.Replace("@Seek", "?"), myConn)
                    oleCmd.Parameters.AddWithValue("@Seek", mSeekText)
                    myAdapter.SelectCommand = oleCmd
                Case 1
                    myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    Dim sqlCmd As New System.Data.SqlClient.SqlCommand(sql, myConn)
                    sqlCmd.Parameters.AddWithValue("@Seek", mSeekText)
                    myAdapter.SelectCommand = sqlCmd
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    Dim mysqlCmd As New MySql.Data.MySqlClient.MySqlCommand(sql, myConn)
                    mysqlCmd.Parameters.AddWithValue("@Seek", mSeekText)
                    myAdapter.SelectCommand = mysqlCmd
            End Select
            ' A fresh DataSet per search keeps earlier results from being merged into the grid.
            myData = New DataSet()
            myData.Clear()
            myAdapter.Fill(myData, "Formlist")
            GridControl.DataSource = myData.Tables("Formlist")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Nothing when no row is focused, in which case the shared value keeps its previous
        ' content while the form still closes.
        Dim mFormname As Object = GridView.GetFocusedRowCellValue("Formname")
        If mFormname IsNot Nothing Then myFormParameterStrA = mFormname.ToString
        Close()
    End Sub
#End Region

End Class
