' Lookup dialog that lists the active serial numbers for one stock code and returns the chosen one
' through the shared myFormParameterStrA. On load it applies the language file, clears the four
' shared parameter strings, and then queries View_stsn for rows whose Stcode matches TxtStcode and
' whose SNstatus is 'Y', sorted by SN. The result is bound to the grid. Double-clicking a row or
' pressing the Add button copies the focused row's SN and closes the form. Closing it any other
' way leaves no SN in the parameter.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.IO
Public Class Frm_seekstSN

    ''' <summary>
    ''' Prefix shown before exception text in ShowSeekStsn. SetLanguage replaces it when the
    ''' language file has a MSG line whose second field is ERR.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekstSN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)

        Call SetLanguage()


        ' Clearing these first means a caller reading myFormParameterStrA afterwards finds an
        ' empty string unless OKData or the Ctrl+L branch set it.
        myFormParameterStrA = ""
        myFormParameterStrB = ""
        myFormParameterStrC = ""
        myFormParameterStrD = ""

        ' If TxtStcode is empty at load, ShowSeekStsn returns before touching the database and the
        ' grid stays unbound.
        Call ShowSeekStsn(TxtStcode.Text)

    End Sub

    Public Sub SetLanguage()
        ' There is one file per form, named after Me.Name. If the file is missing, the designer's
        ' text is kept unchanged.
        Dim pfileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(pfileName) Then
            Exit Sub
        End If
        Dim myStr() As String
        Dim strLineValue As String
        Dim strTAG As String
        Using MyFile As System.IO.StreamReader = File.OpenText(pfileName)
            strLineValue = MyFile.ReadLine()
            Do While strLineValue IsNot Nothing
                ' Each line is comma-separated. The first field is a tag that selects which helper
                ' applies the remaining fields.
                myStr = Split(strLineValue, ",")
                strTAG = Trim(myStr(0))
                If strTAG = "LAB" Or strTAG = "BTN" Or strTAG = "CHB" Or strTAG = "TOT" Or strTAG = "GRB" Or strTAG = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, myStr)
                End If
                If strTAG = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, myStr)
                End If
                If strTAG = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, myStr)
                End If
                If strTAG = "FRM" Then
                    Call ShowLangForm(Me, myStr)
                End If
                If strTAG = "TST" Or strTAG = "TSP" Then
                    Call ShowLangToolStrip(Me, myStr)
                End If
                If strTAG = "GRD" Then
                    Call ShowLangGrid(Me, GridView, myStr)
                End If
                If strTAG = "MSG" Then
                    If myStr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myStr(1), myStr)
                    End If
                End If
                strLineValue = MyFile.ReadLine()
                ' Reading stops at the first blank line, so entries placed after one are ignored.
                If Trim(strLineValue).Length = 0 Then
                    Exit Do
                End If
            Loop
            MyFile.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward with Tab, and Up moves it back with Shift+Tab. F2 and F9
    ''' close the form without a selection. Ctrl+L opens the language editor unless myVersion is
    ''' "SS", and it passes this form's name through myFormParameterStrA.
    ''' </summary>
    Private Sub Frm_seekstSN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then
                Me.Close()
            End If
            If e.KeyCode = Keys.F9 Then
                Me.Close()
            End If
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim myFrm_language As New Frm_language
                    myFrm_language.Location = New Point(129, 101)
                    myFrm_language.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_seekstSN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled, so Enter only produces the Tab that KeyDown
        ' already sent.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ShowSeekStsn(ByVal SeekCode As String)

        ' myDatabasetype selects the provider: 0 is OLE DB, 1 is SQL Server, 2 is MySQL. Any other
        ' value leaves myConn as it was.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Try
            ' An empty code returns here, before the connection is opened.
            If SeekCode.Length = 0 Then
                Return
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim myDataSet As DataSet
            Dim myStrSQL As String

            myStrSQL = "Select  *  From View_stsn  WHERE  Stcode=@Stcode "

            myStrSQL &= " And SNstatus='Y' "

            myStrSQL &= " Order By SN"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    ' OLE DB uses positional ? placeholders, so the named @Stcode is swapped for ?
                    ' and the parameter name only serves as a label.
                    Dim myOleDbCommand As New OleDb.OleDbCommand(Replace(myStrSQL, "@Stcode", "?"), myConn)
                    myOleDbCommand.Parameters.AddWithValue("@Stcode", SeekCode)
                    myAdapter.SelectCommand = myOleDbCommand
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    Dim mySqlCommand As New SqlClient.SqlCommand(myStrSQL, myConn)
                    mySqlCommand.Parameters.AddWithValue("@Stcode", SeekCode)
                    myAdapter.SelectCommand = mySqlCommand
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    Dim myMySqlCommand As New MySql.Data.MySqlClient.MySqlCommand(myStrSQL, myConn)
                    myMySqlCommand.Parameters.AddWithValue("@Stcode", SeekCode)
                    myAdapter.SelectCommand = myMySqlCommand
            End Select

            myDataSet = New DataSet
            ' The table is filled under the name View_stsn, and the next line looks it up by that
            ' same name.
            myAdapter.Fill(myDataSet, "View_stsn")
            GridControl.DataSource = myDataSet.Tables("View_stsn")

            myConn.Close()

        Catch ex As Exception
            ' Query and connection errors are shown to the user rather than raised. The grid keeps
            ' whatever it showed before.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Call OKData()
    End Sub

    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        Call OKData()
    End Sub

    ''' <summary>
    ''' Reads the SN cell of the focused grid row into the shared parameter. If reading or
    ''' converting that value throws, the form still closes and the parameter keeps its earlier
    ''' value.
    ''' </summary>
    Private Sub OKData()
        Try
            myFormParameterStrA = GridView.GetFocusedRowCellValue("SN")
            Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try

    End Sub


End Class
