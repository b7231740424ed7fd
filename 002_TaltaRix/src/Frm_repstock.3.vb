Imports System.Data
Imports System.Data.OleDb
Imports MySql.Data
Imports System.Data.SqlClient
Partial Public Class Frm_repstock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads this user's Permission row for this form and disables the Print and Design buttons it
    ''' forbids.
    ''' </summary>
    Private Sub CleckPermission()
        ' Values 0, 1 and 2 pick OleDb, SQL Server or MySQL. Any other value keeps whatever myConn
        ' and myCmd already hold.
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
        ' Permission rows are matched on the form's Name, so renaming the form changes which row
        ' applies.
        Dim mFormname As String = Me.Name
        Dim mUserParam As String = "@Usercode"
        Dim mFormParam As String = "@Formname"
        ' OleDb ignores parameter names and binds "?" by position, so the parameters must be added
        ' in the same order as the placeholders: user code first, then form name.
        If myDatabasetype = 0 Then
            mUserParam = "?"
            mFormParam = "?"
        End If
        Try
            With myConn
                ' A connection string cannot be changed while the connection is open, so the
                ' shared connection is closed first.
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
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Usercode"
                ' Appending "" turns Nothing into an empty string, so the parameter is never given
                ' a null value.
                mParam.Value = myUserCode & ""
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = mFormname & ""
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            ' If no row matches, HasRows is False and both buttons stay enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Only "N" disables a button. Values are upper-cased above, so "n" counts too; any
                ' other value, including empty, leaves it enabled.
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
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
        ' Throws if the combo box has no items.
        ComboPricetype.SelectedIndex = 0


        RadioButton1.Checked = True
        RadioButton1.Focus()

        ProgressBar.Minimum = 0
        ProgressBar.Value = 0
        ProgressBar.Visible = False
        TxtFristday.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False

        ' The first-day field defaults to myDatebegin, and the begin and end dates default to
        ' today.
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


End Class
