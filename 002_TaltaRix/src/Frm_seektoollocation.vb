' Shows where a tool is stored and lets the user pick one of those locations. On load it applies
' captions from a language file and then queries the database by the tool code in TxtToolcode. The
' query reads either per-location quantities or active serial numbers, and the result is bound to
' the grid. Choosing a row by double-click, the Add toolbar button or F2 writes that row's
' Locationcode into the shared myFormParameterStrA and closes the form. mToolcut, mToolsntype,
' TxtToolcode and TxtChkForm must be set before Load runs, because the query reads them.
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Public Class Frm_seektoollocation

    ''' <summary>
    ''' Divisor for Locationquan in the quantity queries, where zero leaves quantities undivided;
    ''' the serial-number queries ignore it.
    ''' </summary>
    Public mToolcut As Decimal
    ''' <summary>
    ''' "N" selects quantities per location from View_toollocation, and any other value lists
    ''' individual serial numbers with SNstatus Y, each counting as 1.
    ''' </summary>
    Public mToolsntype As String
    ''' <summary>
    ''' Prefix placed before every database error message; SetLanguage replaces it when the language
    ''' file has a MSG line with ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seektoollocation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter and Down move focus forward, and Up moves back by sending Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F2 Then
            Call OKData()
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

        ' Ctrl+L opens the language dialog unless myVersion is "SS", passing this form's name
        ' through myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myfrm_language As New Frm_language
                myfrm_language.Location = New Point(129, 101)
                myfrm_language.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seektoollocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks Enter as handled so the character is not passed on after KeyDown has already
        ' turned it into a Tab.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_seektoollocation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        ' Clears the shared result so that closing with F9 or Exit leaves it empty instead of
        ' holding an earlier value.
        myFormParameterStrA = ""
        Call ShowSeekToollocation(TxtToolcode.Text)

    End Sub

    Public Sub SetLanguage()
        ' The file is Language\<form name>.ns under the startup folder; if it is missing, the
        ' designer captions stay.
        Dim myFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(myFileName) Then
            Exit Sub
        End If
        Using mystream As System.IO.StreamReader = System.IO.File.OpenText(myFileName)
            Dim myStr As String
            myStr = mystream.ReadLine
            Do Until myStr Is Nothing
                ' Each line is comma-separated with its tag in the first field, which decides the
                ' routine that applies it.
                Dim myArr() As String = Split(myStr, ",")
                Dim myTag As String = Trim(myArr(0))
                If myTag = "LAB" Or myTag = "BTN" Or myTag = "CHB" Or myTag = "TOT" Or myTag = "GRB" Or myTag = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, myArr)
                End If
                If myTag = "RBT" Then Call ShowLangRadio(Me, TabControl, myArr)
                If myTag = "CMB" Then Call ShowLangCombo(Me, TabControl, myArr)
                If myTag = "FRM" Then Call ShowLangForm(Me, myArr)
                If myTag = "TST" Or myTag = "TSP" Then Call ShowLangToolStrip(Me, myArr)
                If myTag = "GRD" Then Call ShowLangGrid(Me, GridView, myArr)
                If myTag = "MSG" Then
                    If myArr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myArr(1), myArr)
                    End If
                End If
                myStr = mystream.ReadLine
                ' Reading stops at the first blank line or at end of file, because Trim of Nothing
                ' gives an empty string.
                If Trim(myStr).Length = 0 Then Exit Do
            Loop
            mystream.Close()
        End Using

    End Sub

    Private Sub ShowSeekToollocation(ByVal SeekCode As String)
        ' A new connection and command of the configured database type are stored in the shared
        ' myConn and myCmd on every call.
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Try
            ' An empty code returns before connecting, so the grid stays unbound.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            Dim sqlstr As String
            Dim mydataSet As DataSet
            Dim myParamName As String = "@Toolcode"
            ' Access uses positional ? placeholders, so the parameter added below under the name
            ' @Toolcode still fills the single slot by position.
            If myDatabasetype = DatabaseType.Access Then myParamName = "?"
            ' When TxtChkForm holds Frm_recvtool, the quantity view is used whatever mToolsntype
            ' is.
            If TxtChkForm.Text = "Frm_recvtool" Then
                ' Quantities are divided by mToolcut here when it is not zero. For example,
                ' Locationquan 24 with mToolcut 12 shows as 2.00 in the n2 column.
                sqlstr = "Select Locationcode,Locationdes,' ' as SN, " & If(mToolcut <> 0, "(Locationquan/" & mToolcut & ")", "(Locationquan)") & " as Locationquans   From View_toollocation "
                sqlstr = sqlstr & "Where Toolcode=" & myParamName & " "
                sqlstr = sqlstr & "Order by Locationcode"
            Else
                ' In serial mode a location holding three active serials gives three rows, each
                ' with Locationquans 1.
                If mToolsntype = "N" Then
                    If mToolcut <> 0 Then
                        sqlstr = "Select Locationcode,Locationdes,' ' as SN, (Locationquan/" & mToolcut & ") as Locationquans   From View_toollocation "
                        sqlstr = sqlstr & "Where Toolcode=" & myParamName & " "
                        sqlstr = sqlstr & "Order by Locationcode"
                    Else
                        sqlstr = "Select Locationcode,Locationdes,' ' as SN, (Locationquan) as Locationquans   From View_toollocation "
                        sqlstr = sqlstr & "Where Toolcode=" & myParamName & " "
                        sqlstr = sqlstr & "Order by Locationcode"
                    End If
                Else
                    If mToolcut <> 0 Then
                        sqlstr = "Select Locationcode,Locationdes,SN,1 As Locationquans   From View_toolsn "
                        sqlstr = sqlstr & "Where Toolcode=" & myParamName & " And SNstatus='Y' "
                        sqlstr = sqlstr & "Order by Locationcode"
                    Else
                        sqlstr = "Select Locationcode,Locationdes,SN, 1 As Locationquans   From View_toolsn "
                        sqlstr = sqlstr & "Where Toolcode=" & myParamName & " And SNstatus='Y' "
                        sqlstr = sqlstr & "Order by Locationcode"
                    End If
                End If
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Parameters.AddWithValue("@Toolcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' The reader only tests whether any row exists, and it is closed before the adapter
            ' reuses the same connection.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mySqldr.Close()
                Select Case myDatabasetype
                    Case DatabaseType.Access
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(sqlstr, myConn)
                    Case DatabaseType.SqlServer
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(sqlstr, myConn)
                    Case DatabaseType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(sqlstr, myConn)
                End Select
                ' The adapter's new command needs its own copy of the tool code parameter.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Toolcode", SeekCode)
                mydataSet = New DataSet
                myAdapter.Fill(mydataSet, "View_toollocation")
                ' With no rows the grid keeps whatever data source it already had.
                GridControl.DataSource = mydataSet.Tables("View_toollocation")
            Else
                mySqldr.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' The error is shown with the language prefix, and the connection is closed on both
            ' the success and failure paths.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Call OKData()
    End Sub

    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        Call OKData()
    End Sub

    Private Sub OKData()
        Try
            ' Any exception still closes the form, leaving myFormParameterStrA as it was.
            myFormParameterStrA = Me.GridView.GetFocusedRowCellValue("Locationcode")
            Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

End Class
