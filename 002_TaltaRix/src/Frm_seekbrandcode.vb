' Provides a lookup window for brand codes: the user types text, picks whether to match the
' description or the code, and the matching Brandcode rows are loaded into a grid. SeekData builds
' a LIKE query for whichever provider myDatabasetype selects, then binds the result to the grid.
' The shared myFormParameterStrA is cleared on load and set to the focused row's Brandcode on
' double-click, so an empty value after closing means nothing was picked. Captions come from an
' optional per-form language file read at load.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Public Class Frm_seekbrandcode
    ''' <summary>
    ''' Default error prefix shown before exception messages; SetLanguage replaces it when the
    ''' language file has an MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekbrandcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' Reset before any search so a stale selection from an earlier lookup cannot be mistaken
        ' for a pick made here.
        myFormParameterStrA = ""
        ' When the shared auto-seek flag is "Y", the grid is filled at once with the current
        ' (empty) search text, which matches every row.
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub
    Sub SetLanguage()
        ' The file is named after the form, for example Frm_seekbrandcode.ns under the Language
        ' folder beside the executable; with no file the designer captions stay.
        Dim mFn As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mFn) Then
            Exit Sub
        End If
        Using objStreamReader As StreamReader = File.OpenText(mFn)
            Dim sLine As String
            sLine = objStreamReader.ReadLine()
            Do Until sLine Is Nothing
                Dim myarray() As String
                Dim mType As String
                ' Each line is comma-separated, and the first field is a control-type tag that
                ' chooses which helper applies the rest of the fields.
                myarray = Split(sLine, ",")
                mType = Trim(myarray(0))

                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, myarray)
                End If
                If mType = "RBT" Then
                    ShowLangRadio(Me, TabControl, myarray)
                End If
                If mType = "CMB" Then
                    ShowLangCombo(Me, TabControl, myarray)
                End If
                If mType = "FRM" Then
                    ShowLangForm(Me, myarray)
                End If
                If mType = "TST" Or mType = "TSP" Then
                    ShowLangToolStrip(Me, myarray)
                End If
                If mType = "GRD" Then
                    ShowLangGrid(Me, GridView, myarray)
                End If
                If mType = "MSG" Then
                    If myarray(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myarray(1), myarray)
                    End If
                End If
                sLine = objStreamReader.ReadLine()
                ' A blank line ends reading early, so any entries after it are ignored.
                If Trim(sLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            objStreamReader.Close()
        End Using
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        TxtSeek.Text = ""
        ' Description search is the default mode after clearing.
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub
    Private Sub Frm_seekbrandcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down act like Tab to move focus forward, and Up sends Shift+Tab to move
            ' back; KeyPress below swallows the Enter character so it does not also reach the
            ' control.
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
            ' The language editor is not offered when myVersion is "SS".
            If myVersion = "SS" Then Exit Sub
            ' Passes this form's name to the language editor through the shared parameter.
            myFormParameterStrA = Me.Name
            Dim frm As New Frm_language
            frm.Location = New Point(129, 101)
            frm.ShowDialog()
        End If

    End Sub
    Private Sub Frm_seekbrandcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection
            Case 1 : myConn = New SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select
        Dim sSql As String = ""
        Dim mParam As String = "@Seek"
        ' OleDb uses positional "?" markers while SqlClient and MySQL use the named @Seek, so only
        ' the marker text differs between providers.
        If myDatabasetype = 0 Then mParam = "?"
        If RadioButton1.Checked = True Then
            sSql = "Select * From Brandcode Where Branddes Like " & mParam & " Order By Brandcode"
        End If
        If RadioButton2.Checked = True Then
            sSql = "Select * From Brandcode Where Brandcode Like " & mParam & " Order By Brandcode"
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(sSql, myConn)
                    ' The search text is wrapped in wildcards on both sides, so "AB" becomes
                    ' "%AB%" and matches AB anywhere in the chosen column.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
                Case 1 : myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(sSql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
                Case 2 : myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(sSql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
            End Select
            Dim dataset_temp As New DataSet
            myAdapter.Fill(dataset_temp, "Brandcode")
            ' The grid binds to the filled table, so its columns follow whatever the SELECT *
            ' returns.
            GridControl.DataSource = dataset_temp.Tables("Brandcode")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub


    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        If GridView.RowCount > 0 Then
            ' Hands the focused row's Brandcode back through the shared parameter; with an empty
            ' grid it stays empty, and the form closes either way.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Brandcode")
        End If
        Me.Close()
    End Sub
End Class
