' Shows the stock locations that hold one stock code and hands the chosen row back to the calling
' form through the shared myFormParameterStrA to myFormParameterStrD variables. On load the form
' applies its language file, clears those four variables, then fills the grid for the code in
' TxtStcode. The SQL it runs depends on TxtChkForm, mSNtype and mStcut. Confirming a row writes
' its location code, layer, box and channel into the variables and closes the form, so the caller
' reads them after the dialog ends.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient


Public Class Frm_seekstlocation
    ''' <summary>
    ''' Divisor for the location quantity. It is applied only when mSNtype is "N", the caller is not
    ''' Frm_recv, and the value is nonzero.
    ''' </summary>
    Public mStcut As Decimal
    ''' <summary>
    ''' "N" lists quantities from View_stlocation. Any other value lists serial-number rows from
    ''' View_stsn, each counted as quantity 1.
    ''' </summary>
    Public mSNtype As String
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekstlocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()

        ' Cleared before the grid is shown, so a form closed without a choice leaves the caller
        ' four empty strings.
        myFormParameterStrA = ""
        myFormParameterStrB = ""
        myFormParameterStrC = ""
        myFormParameterStrD = ""
        Call ShowSeekStlocation(TxtStcode.Text)

    End Sub
    ''' <summary>
    ''' Each line in the language file is comma separated, and its first field is a tag that picks
    ''' the helper for that line. An MSG line whose second field is ERR replaces mErrorMsg.
    ''' </summary>
    Sub SetLanguage()
        Dim langfile As String
        langfile = Application.StartupPath & "\Language\" & Name & ".ns"
        If Not System.IO.File.Exists(langfile) Then
            Exit Sub
        End If

        Using sr As IO.StreamReader = IO.File.OpenText(langfile)
            Dim s As String
            s = sr.ReadLine()
            Dim t() As String
            Dim fld As String

            Do While Not s Is Nothing
                t = Split(s, ",")

                fld = Trim(t(0))
                If fld = "LAB" Or fld = "BTN" Or fld = "CHB" Or fld = "TOT" Or fld = "GRB" Or fld = "TAB" Then ShowLangText(Me, TabControl, ToolTip, t)
                If fld = "RBT" Then ShowLangRadio(Me, TabControl, t)
                If fld = "CMB" Then ShowLangCombo(Me, TabControl, t)
                If fld = "FRM" Then ShowLangForm(Me, t)
                If fld = "TST" Or fld = "TSP" Then ShowLangToolStrip(Me, t)
                If fld = "GRD" Then ShowLangGrid(Me, GridView, t)
                If fld = "MSG" Then
                    If t(1) = "ERR" Then mErrorMsg = ShowLangMSG(t(1), t)
                End If

                s = sr.ReadLine()
                ' A blank line stops reading even if more lines follow. At end of file Trim of
                ' Nothing gives an empty string, so the loop also exits here.
                If Trim(s).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Enter and Down move focus to the next control and Up moves it back. F2 confirms the focused
    ''' row and F9 closes the form. Ctrl+L opens the language editor for this form unless myVersion
    ''' is "SS".
    ''' </summary>
    Private Sub Frm_seekstlocation_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If

        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.F2 Then Call OKData()
        If e.KeyCode = Keys.F9 Then Close()

        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New Point(129, 101)
                f.ShowDialog()
            End If
        End If

    End Sub
    Private Sub Frm_seekstlocation_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Return character as handled, so the Enter already turned into a Tab in KeyDown
        ' is not processed again.
        If e.KeyChar = Chr(Keys.Return) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' myDatabasetype chooses the provider: 0 is OleDb, 1 is SqlClient and 2 is MySqlClient. An
    ''' empty SeekCode returns before any connection is opened, which leaves the grid unbound.
    ''' </summary>
    Private Sub ShowSeekStlocation(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlClient.MySqlConnection
        End Select

        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim sqlStr As String
            ' OleDb binds positional "?" placeholders, while the other two providers bind the
            ' named @Stcode parameter added below.
            Dim sqlParam As String = If(myDatabasetype = 0, "?", "@Stcode")
            ' When the caller is Frm_recv, the raw Locationquan is shown whatever mSNtype and
            ' mStcut hold.
            If TxtChkForm.Text = "Frm_recv" Then
                sqlStr = "Select Locationcode,Locationdes,StLayer,StBox,StChannel,' ' as SN, (Locationquan) as Locationquans   From View_stlocation "
                sqlStr = sqlStr & "Where Stcode=" & sqlParam & " "
                sqlStr = sqlStr & "Order by Locationcode"
            Else
                If mSNtype = "N" Then
                    If mStcut <> 0 Then
                        ' Example: with Locationquan 24 and mStcut 12, Locationquans shows 2.
                        sqlStr = "Select Locationcode,Locationdes,StLayer,StBox,StChannel,' ' as SN, (Locationquan/" & mStcut & ") as Locationquans   From View_stlocation "
                        sqlStr = sqlStr & "Where Stcode=" & sqlParam & " "
                        sqlStr = sqlStr & "Order by Locationcode"
                    Else
                        sqlStr = "Select Locationcode,Locationdes,StLayer,StBox,StChannel,' ' as SN, (Locationquan) as Locationquans   From View_stlocation "
                        sqlStr = sqlStr & "Where Stcode=" & sqlParam & " "
                        sqlStr = sqlStr & "Order by Locationcode"
                    End If
                Else
                    If mStcut <> 0 Then
                        ' Only serials with SNstatus 'Y' are listed, one row per serial. The two
                        ' mStcut branches build the same query.
                        sqlStr = "Select Locationcode,Locationdes,SNLayer As StLayer,SNBox As StBox,SNChannel As StChannel,SN,1 As Locationquans   From View_stsn "
                        sqlStr = sqlStr & "Where Stcode=" & sqlParam & " And SNstatus='Y' "
                        sqlStr = sqlStr & "Order by Locationcode"
                    Else
                        sqlStr = "Select Locationcode,Locationdes,SNLayer As StLayer,SNBox As StBox,SNChannel As StChannel,SN, 1 As Locationquans   From View_stsn "
                        sqlStr = sqlStr & "Where Stcode=" & sqlParam & " And SNstatus='Y' "
                        sqlStr = sqlStr & "Order by Locationcode"
                    End If
                End If
            End If
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(sqlStr, CType(myConn, OleDb.OleDbConnection))
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(sqlStr, CType(myConn, SqlClient.SqlConnection))
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(sqlStr, CType(myConn, MySqlClient.MySqlConnection))
            End Select
            ' The parameter is always named "@Stcode". OleDb ignores the name and matches it to
            ' the single "?" by position.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", SeekCode)


            Dim ds As New DataSet
            ' The result table is always named View_stlocation, even for the View_stsn query, so
            ' the lookup on the next line finds it.
            myAdapter.Fill(ds, "View_stlocation")
            GridControl.DataSource = ds.Tables("View_stlocation")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' A double-click and the Add button confirm the focused row in the same way as F2.
    ''' </summary>
    Private Sub GridView_DoubleClick(sender As Object, e As EventArgs) Handles GridView.DoubleClick
        OKData()
    End Sub
    Private Sub ToolStripAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        OKData()
    End Sub
    ''' <summary>
    ''' If no row has focus, the cell values come back empty and Convert.ToString turns them into
    ''' empty strings. Any exception still closes the form, so the caller keeps whatever values were
    ''' assigned before the failure.
    ''' </summary>
    Private Sub OKData()

        Try
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Locationcode")
            myFormParameterStrB = Convert.ToString(GridView.GetFocusedRowCellValue("StLayer"))
            myFormParameterStrC = Convert.ToString(GridView.GetFocusedRowCellValue("StBox"))
            myFormParameterStrD = Convert.ToString(GridView.GetFocusedRowCellValue("StChannel"))
            Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

 
End Class
