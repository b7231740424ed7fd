' Sets up a stock report form around the shared connection, command and reader, whose provider
' follows myDatabasetype. CleckPermission reads the current user's Permission row for this form
' and turns off the print or design button when that row says "N". ClearText and RadioButton_Click
' show only the filter fields of the chosen report. BtnSeek_Click reads a lookup dialog's choice
' back from the shared myFormParameterStrA, and both toolbar buttons pass a mode letter to
' PrintData.
Imports System.Data
Imports System.Data.OleDb
Imports MySql.Data
Imports System.Data.SqlClient
Partial Public Class Frm_repstock
    Inherits System.Windows.Forms.Form

    Private Sub CleckPermission()
        ' Type 0 is OleDb, 1 is SQL Server and 2 is MySQL; any other value keeps whatever myConn
        ' and myCmd already held.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim mSqlCmd As String = ""
        Dim mFormname As String = Me.Name
        Dim mUserParam As String = "@Usercode"
        Dim mFormParam As String = "@Formname"
        ' OleDb binds "?" placeholders by position and ignores parameter names, so the user code
        ' must be added before the form name to match the order in the SQL.
        If myDatabasetype = 0 Then
            mUserParam = "?"
            mFormParam = "?"
        End If
        Try
            With myConn
                ' The shared connection may still be open from earlier work, and its
                ' ConnectionString cannot be changed while it is open.
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSqlCmd = "Select * From Permission Where Usercode=" & mUserParam & " "
            mSqlCmd = mSqlCmd & "And Formname=" & mFormParam

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlCmd
                .Connection = myConn
                ' The command is held as Object, so CreateParameter is late-bound and works the
                ' same for all three providers.
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Usercode"
                ' Appending "" turns a Nothing user code into an empty string, so the parameter
                ' always gets a value.
                mParam.Value = myUserCode & ""
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = mFormname & ""
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read; when no row exists, both buttons keep their
            ' current state.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Upper-casing the flags makes a lower-case "n" deny as well.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                ' A denied open only closes the connection here; the flag stays in mCanopen.
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' On any failure the buttons keep the state they had before the call.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripClear.Click
        ClearText()

    End Sub

    Private Sub ClearText()

        Label1.Visible() = True
        Label2.Visible() = True
        Label3.Visible() = False
        Label4.Visible() = False
        Label5.Visible() = False
        Label6.Visible() = False
        Label7.Visible() = False
        Label8.Visible() = False
        TxtCode1.Visible = True
        TxtCode2.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        TxtCode1.Text = ""
        TxtCode2.Text = ""

        ComboPricetype.Visible = False
        ' This needs the combo to hold at least one item; an empty list would throw here.
        ComboPricetype.SelectedIndex = 0


        RadioButton1.Checked = True
        RadioButton1.Focus()

        ProgressBar.Minimum = 0
        ProgressBar.Value = 0
        ProgressBar.Visible = False
        TxtFristday.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False

        ' The first-day box starts at myDatebegin, and the period boxes start at today.
        TxtFristday.DateTime = myDatebegin
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub


    ''' <summary>
    ''' Formats a stock quantity as a mix of counting units, from the largest unit down, from the
    ''' item's Stcodecount rows (as Frm_reptool does for tools from Toolcodecount). For units of 12
    ''' and 1 a quantity of 30 gives "2 <Usecount> 6 <Usecount>". It uses its own connection, so
    ''' the caller's myConn and myAdapter are left as they are. An empty string is returned on error.
    ''' </summary>
    Public Function ShowStremain(ByVal ChkStcode As String, ByVal ChkStquan As Decimal) As String
        Dim mySQLStr As String = ""
        Dim mystqty As String = ""
        Dim mystremain As String = ""
        Dim myremain As Decimal = ChkStquan
        Dim myStcut As Decimal = 0D
        Dim myStdiv As Decimal = 0D
        Dim mySignremain As String = ""
        Dim myStremainDatasetGrid As DataSet
        Dim mConn, mAdapter As Object
        Select Case myDatabasetype
            Case 0
                mConn = New OleDbConnection
            Case 1
                mConn = New SqlConnection
            Case Else
                mConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Try
            mConn.ConnectionString = myStrConn
            mConn.Open()
            ' OleDb gets a positional "?", so the "@Stcode" name added below is ignored there and
            ' the value binds by position.
            mySQLStr = "Select Usecount,Stcut From Stcodecount Where Stcode=" & If(myDatabasetype = 0, "?", "@Stcode") & " "
            mySQLStr = mySQLStr & " Group by Usecount,Stcut "
            ' Sorting the largest unit first makes each quantity fill the biggest units before the
            ' smaller ones.
            mySQLStr = mySQLStr & " Order by Stcut DESC "
            Select Case myDatabasetype
                Case 0
                    mAdapter = New OleDbDataAdapter(New OleDbCommand(mySQLStr, mConn))
                Case 1
                    mAdapter = New SqlDataAdapter(New SqlCommand(mySQLStr, mConn))
                Case Else
                    mAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(New MySql.Data.MySqlClient.MySqlCommand(mySQLStr, mConn))
            End Select
            mAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", ChkStcode)
            myStremainDatasetGrid = New DataSet
            mAdapter.Fill(myStremainDatasetGrid, "Stcodecount")
            ' The sign is kept apart because the Mod below works on the rounded absolute quantity.
            If myremain < 0 Then mySignremain = "-" Else mySignremain = ""
            With myStremainDatasetGrid.Tables("Stcodecount")
                If .Rows.Count > 1 Then
                    For intI As Integer = 0 To .Rows.Count - 1
                        ' For units 12 and 1 and a quantity of -30, 30 Mod 12 is 6, so the count
                        ' is Truncate(-30/12) = -2 and 6 carries on; then 6 Mod 1 is 0, so the
                        ' count becomes CDec("-" & 6) = -6.
                        myStdiv = Math.Round(Math.Abs(myremain)) Mod .Rows(intI).Item("Stcut")
                        If myStdiv > 0 Then
                            myStcut = CDec(Math.Truncate(myremain / .Rows(intI).Item("Stcut")))
                            myremain = myStdiv
                        Else
                            ' A zero remainder means the unit divides the quantity exactly, so the
                            ' division itself is the count, and nothing is left for the smaller
                            ' units. For example, 24 with units 12 and 1 gives 2 of the first
                            ' unit, and the second unit gives 0.
                            myStcut = CDec(mySignremain & myremain / .Rows(intI).Item("Stcut"))
                            myremain = 0D
                        End If
                        ' Units whose count works out to zero are left out of the text.
                        If myStcut <> 0 Then
                            mystqty = Trim(mystqty & " " & myStcut & " " & .Rows(intI).Item("Usecount"))
                        End If
                    Next
                ElseIf .Rows.Count = 1 Then
                    ' With a single unit, the quantity is not divided; it is shown as it is,
                    ' followed by that unit's name.
                    mystqty = myremain & " " & .Rows(0).Item("Usecount")
                Else
                    ' An item without counting units keeps its plain quantity.
                    mystqty = CStr(myremain)
                End If
            End With
            If mystqty.Length > 0 Then mystremain = mystqty
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The connection is closed whether the query succeeded or not.
            mConn.Close()
        End Try
        Return mystremain
    End Function

    ''' <summary>
    ''' Opens the lookup for the code the chosen report filters on: the item group, the product or
    ''' (for every other report) the item, and puts the chosen code into the box beside the button.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click, BtnSeek2.Click
        Dim mFrm As Form
        If RadioButton2.Checked Then
            mFrm = New Frm_seekstgroupcode
        ElseIf RadioButton3.Checked Then
            mFrm = New Frm_seekpdcode
        Else
            mFrm = New Frm_seekstcode
        End If
        ' The lookup dialog always opens at the same fixed point.
        mFrm.Location = New Point(129, 101)
        mFrm.ShowDialog(Me)
        ' The dialog passes back its choice through the shared myFormParameterStrA; a blank or
        ' whitespace value leaves the text box unchanged.
        If Trim(myFormParameterStrA).Length > 0 Then
            If sender Is BtnSeek1 Then TxtCode1.Text = myFormParameterStrA Else TxtCode2.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' Shows the fields the chosen report reads in PrintData: the item code range, a group or
    ''' product code, the price type, or the stock-card dates. The minimum and maximum quantity
    ''' reports take none.
    ''' </summary>
    Private Sub RadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click, RadioButton3.Click, RadioButton4.Click, RadioButton5.Click, RadioButton6.Click, RadioButton7.Click, RadioButton8.Click, RadioButton9.Click, RadioButton10.Click
        ' Reports 1 and 6 to 10 filter on a from/to item code range, so they need both code boxes.
        Dim mRange As Boolean = RadioButton1.Checked Or RadioButton6.Checked Or RadioButton7.Checked Or RadioButton8.Checked Or RadioButton9.Checked Or RadioButton10.Checked
        Label1.Visible = mRange : Label2.Visible = mRange
        Label6.Visible = RadioButton2.Checked : Label7.Visible = RadioButton3.Checked
        ' Group and product reports filter on one code, so only the first box and its button are
        ' shown.
        TxtCode1.Visible = mRange Or RadioButton2.Checked Or RadioButton3.Checked : BtnSeek1.Visible = TxtCode1.Visible
        TxtCode2.Visible = mRange : BtnSeek2.Visible = mRange
        ' Clearing both boxes means a code typed for one kind of report does not carry over to
        ' another.
        TxtCode1.Text = "" : TxtCode2.Text = ""
        ' Only report 9 reads a price type, and only report 10 reads the three stock-card dates.
        Label3.Visible = RadioButton9.Checked : ComboPricetype.Visible = RadioButton9.Checked
        Label8.Visible = RadioButton10.Checked : Label4.Visible = RadioButton10.Checked : Label5.Visible = RadioButton10.Checked
        TxtFristday.Visible = RadioButton10.Checked : TxtBeginday.Visible = RadioButton10.Checked : TxtEndday.Visible = RadioButton10.Checked
    End Sub

End Class
