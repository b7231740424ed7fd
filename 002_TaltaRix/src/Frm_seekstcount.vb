' Shows the item rows of one stock count in a grid so the user can pick one, and hands the picked
' item back through the shared myFormParameterStrA. On load the form builds and applies its
' language file, clears the shared parameter strings, then queries View_stcount for the code held
' in TxtStcode. Double-clicking a row or the add button stores that row's Stitem and closes the
' form. Connection, adapter and database type are shared globals, so the query is built for OLE
' DB, SQL Server or MySQL according to myDatabasetype.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports MySql.Data.MySqlClient
Public Class Frm_seekstcount

    ''' <summary>
    ''' Default prefix for error messages; SetLanguage replaces it when the language file has an MSG
    ''' line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekstcount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file is created from the form's controls first, so SetLanguage has a file
        ' to read.
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()

        ' Clearing these lets a caller tell "nothing chosen" (empty string) from a picked item
        ' once the form closes.
        myFormParameterStrA = ""
        myFormParameterStrB = ""
        myFormParameterStrC = ""
        myFormParameterStrD = ""

        Call ShowSeekStitem(TxtStcode.Text)
    End Sub

    Public Sub SetLanguage()
        Dim xfile As String
        Dim aryFilter As String()
        Dim sIn As String
        Dim Tagname As String

        ' Each form has its own file under Language, named after the form; without it the designer
        ' texts stay.
        xfile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(xfile) Then
            Exit Sub
        End If

        Using sFrm As StreamReader = File.OpenText(xfile)
            sIn = sFrm.ReadLine()
            Do While Not sIn Is Nothing
                ' Each line is comma-separated and its first field is a tag that chooses the
                ' handler; the whole field array goes to that handler.
                aryFilter = Split(sIn, ",")

                Tagname = Trim(aryFilter(0))

                If Tagname = "LAB" Or Tagname = "BTN" Or Tagname = "CHB" Or Tagname = "TOT" Or Tagname = "GRB" Or Tagname = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, aryFilter)
                End If

                If Tagname = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, aryFilter)
                End If

                If Tagname = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, aryFilter)
                End If

                If Tagname = "FRM" Then
                    Call ShowLangForm(Me, aryFilter)
                End If

                If Tagname = "TST" Or Tagname = "TSP" Then
                    Call ShowLangToolStrip(Me, aryFilter)
                End If

                If Tagname = "GRD" Then
                    Call ShowLangGrid(Me, GridView, aryFilter)
                End If

                If Tagname = "MSG" Then
                    If aryFilter(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(aryFilter(1), aryFilter)
                    End If
                End If

                sIn = sFrm.ReadLine()
                ' VB's Trim turns Nothing into an empty string, so the loop ends at end of file
                ' and also at the first blank line, ignoring anything after it.
                If Trim(sIn).Length = 0 Then
                    Exit Do
                End If
            Loop

            sFrm.Close()
        End Using
    End Sub

    Private Sub Frm_seekstcount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down move focus forward like Tab; Up sends Shift+Tab to move back.
            SendKeys.SendWait("{Tab}")
        End If

        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        End If

        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F2 Then
            Me.Close()
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

        ' Ctrl+L opens the language editor, which reads the form name from myFormParameterStrA; it
        ' is skipped when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                Exit Sub
            End If
            myFormParameterStrA = Me.Name
            Dim frm_langX As Frm_language
            frm_langX = New Frm_language
            frm_langX.Location = New Point(129, 101)
            frm_langX.ShowDialog()
            Exit Sub
        End If
    End Sub

    Private Sub Frm_seekstcount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' KeyDown has already turned Enter into a Tab, so the character itself is marked
            ' handled and goes no further.
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub ShowSeekStitem(ByVal SeekCode As String)
        Dim strSQL As String
        Dim objDs As DataSet

        ' 0 selects OLE DB, 1 SQL Server and 2 MySQL; any other value leaves myConn unchanged.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Try
            ' An empty code returns before any connection is opened, leaving the grid unbound.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If

                .ConnectionString = myStrConn
                .Open()
            End With

            strSQL = "Select * From View_stcount  Where Stcode=@Stcode "
            strSQL = strSQL & "Order by Stitem"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    ' OLE DB takes only positional "?" placeholders, so the named parameter is
                    ' swapped out; the other providers keep @Stcode.
                    myAdapter.SelectCommand = New OleDbCommand(strSQL.Replace("@Stcode", "?"), myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("?", SeekCode)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(strSQL, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", SeekCode)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(strSQL, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", SeekCode)
            End Select

            objDs = New DataSet
            myAdapter.Fill(objDs, "View_stcount")

            ' The table name matches the one given to Fill, so the grid binds to the rows just
            ' loaded.
            GridControl.DataSource = objDs.Tables("View_stcount")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub GridView_DoubleClick(sender As Object, e As EventArgs) Handles GridView.DoubleClick
        Call OKData()
    End Sub

    Private Sub ToolStripAdd_Click(sender As Object, e As EventArgs) Handles ToolStripAdd.Click
        Call OKData()
    End Sub

    Private Sub OKData()
        Try

            ' If reading the focused row throws, the catch still closes the form and
            ' myFormParameterStrA stays empty.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Stitem")
            Me.Close()

        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
End Class
