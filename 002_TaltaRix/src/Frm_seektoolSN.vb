' Lists the active serial numbers for one tool code in a grid and hands the chosen serial number
' back through the shared myFormParameterStrA before closing. On load, control text comes from a
' per-form language file, then ShowSeekToolsn queries View_toolsn for the code in TxtToolcode. The
' query uses whichever provider myDatabasetype selects. F2, a grid double-click and the toolbar
' button all go through OKData, so the selection is returned the same way from each.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class Frm_seektoolSN
    ''' <summary>
    ''' Default prefix for error messages; SetLanguage replaces it when the language file has a MSG
    ''' line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seektoolSN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward with Tab and Up moves back with Shift+Tab, so the
        ' keyboard walks through the controls.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            OKData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The form name is passed through myFormParameterStrA so the language dialog knows
            ' which form's file to edit; the dialog is skipped when myVersion is "SS".
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frmLanguage As New Frm_language
                frmLanguage.Location = New Point(129, 101)
                frmLanguage.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_seektoolSN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(13) Then
            ' Marks Enter as handled so that, once KeyDown has turned it into a Tab, the character
            ' is not processed again.
            e.Handled = True
        End If
    End Sub
    Private Sub Frm_seektoolSN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, Me.TabControl, Me.GridControl)
        Call SetLanguage()
        ' Cleared so that a caller reading it after the form closes gets an empty string unless
        ' OKData stored a serial number.
        myFormParameterStrA = ""

        ' Uses whatever TxtToolcode holds at load time; an empty code loads nothing.
        Call ShowSeekToolsn(TxtToolcode.Text)
    End Sub
    Public Sub SetLanguage()
        ' The language file is named after the form; if it is missing, the designer text stays.
        Dim StrFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(StrFile) Then
            Exit Sub
        End If
        Using objReader As IO.StreamReader = IO.File.OpenText(StrFile)
            Dim line As String = objReader.ReadLine()
            Dim tmpAry() As String
            Dim strHead As String
            ' Each line is split on commas and its first field picks the handler for that control
            ' kind. Reading stops at end of file or at the first blank line.
            Do Until line Is Nothing
                tmpAry = Split(line, ",")
                strHead = Trim(tmpAry(0))
                If strHead = "LAB" Or strHead = "BTN" Or
                   strHead = "CHB" Or strHead = "TOT" Or
                   strHead = "GRB" Or strHead = "TAB" Then

                    Call ShowLangText(Me, Me.TabControl, Me.ToolTip, tmpAry)
                ElseIf strHead = "RBT" Then
                    Call ShowLangRadio(Me, Me.TabControl, tmpAry)
                ElseIf strHead = "CMB" Then
                    Call ShowLangCombo(Me, Me.TabControl, tmpAry)
                ElseIf strHead = "FRM" Then
                    Call ShowLangForm(Me, tmpAry)
                ElseIf strHead = "TST" Or strHead = "TSP" Then
                    Call ShowLangToolStrip(Me, tmpAry)
                ElseIf strHead = "GRD" Then
                    Call ShowLangGrid(Me, Me.GridView, tmpAry)
                ElseIf strHead = "MSG" Then
                    If tmpAry(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(tmpAry(1), tmpAry)
                    End If
                End If
                line = objReader.ReadLine()
                If Trim(line).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub

    Private Sub ShowSeekToolsn(ByVal SeekCode As String)

        ' Provider objects are recreated on each call, so the command starts with no parameters. A
        ' myDatabasetype other than 0, 1 or 2 leaves the shared objects as they were.
        Select Case myDatabasetype
            Case Is = 0		'myAccess
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case Is = 1     'mySQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case Is = 2     'MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim ds As DataSet
        Dim strSql As String
        Try

            ' An empty code returns before any connection is opened.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            strSql = "Select  *  From View_toolsn  WHERE  "
            ' OLE DB uses the positional "?" placeholder, so the parameter name is ignored there,
            ' while the other providers bind by @Toolcode.
            If myDatabasetype = 0 Then
                strSql = strSql & "Toolcode=? "
            Else
                strSql = strSql & "Toolcode=@Toolcode "
            End If

            ' Only serial numbers with status Y are listed, sorted by SN.
            strSql += " And SNstatus='Y' "
            strSql += " Order By SN"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Toolcode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' The reader only checks whether any row exists. It must be closed before the adapter
            ' reruns the query on the same connection.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                mySqldr.Close()
                Select Case myDatabasetype
                    Case Is = 0		'myAccess
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                    Case Is = 1     'mySQL
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                    Case Is = 2     'MySQL
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select
                ' The adapter has its own new command, so the parameter has to be added again.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Toolcode", SeekCode)

                ds = New DataSet
                myAdapter.Fill(ds, "View_toolsn")

                GridControl.DataSource = ds.Tables("View_toolsn")

            Else
                mySqldr.Close()
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Closing here means the next call does not find the connection left open.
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

    Private Sub OKData()
        Try
            ' Takes the SN column of the focused grid row. If the read throws, the form still
            ' closes, and the value cleared at load is returned.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("SN")

            Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try

    End Sub

End Class
