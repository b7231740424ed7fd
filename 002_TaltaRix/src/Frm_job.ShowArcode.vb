' Fills the job form's customer fields from the Arcode table, and its phone boxes from the Arphone
' table, when a code is typed in or chosen from a lookup form. Both entry points pass a code to
' ShowArcode. ShowArcode makes a new connection and command for whichever of Access, SQL Server or
' MySQL is configured, then opens the connection with the shared connection string. The
' connection, command and reader are class-level fields that are reassigned on each lookup. Phone
' rows are joined into comma-separated text for the telephone, fax and mobile boxes.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaving the box while it is empty starts no lookup.
    ''' </summary>
    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtArcode.Leave
        If TxtArcode.Text.Length > 0 Then
            ShowArcode(TxtArcode.Text)
        End If

    End Sub
    Private Sub BtnSeekAr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeekAr.Click
        Dim myfrm As New Frm_seekarcode
        myfrm.Location = New Point(129, 101)
        ' ShowDialog blocks until the lookup form closes, so myFormParameterStrA is read only
        ' after the user has finished; if it is empty, ShowArcode returns at once.
        myfrm.ShowDialog(Me)
        ShowArcode(myFormParameterStrA)
    End Sub
    Private Sub ShowArcode(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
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
        Dim myselectcmd As String
        myselectcmd = ""
        Dim myparamname As String = "@Arcode"
        ' OleDb for Access uses the positional ? placeholder, while the other two providers bind
        ' by the name @Arcode.
        If myDatabasetype = DatabaseType.Access Then myparamname = "?"
        Dim myqueryds As DataSet
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = MyStrConn
                .Open()
            End With
            myselectcmd = "Select * From Arcode Where Arcode=" & myparamname & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myselectcmd
                .Connection = myConn
                ' The parameter is created by the command itself, so its type matches the
                ' provider; because it is held as Object, its members are resolved at run time.
                Dim myparam As Object = .CreateParameter()
                myparam.ParameterName = myparamname
                myparam.Value = SeekCode
                .Parameters.Add(myparam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching customer row is read.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtArcode.Text = mySqldr.Item("Arcode").ToString
                TxtArtitle.Text = mySqldr.Item("Artitle").ToString
                TxtArname.Text = mySqldr.Item("Arname").ToString
                TxtAraddr1.Text = mySqldr.Item("Araddr1").ToString
                TxtAraddr2.Text = mySqldr.Item("Araddr2").ToString
                TxtAremail.Text = mySqldr.Item("Aremail").ToString
                TxtArwebsite.Text = mySqldr.Item("Arwebsite").ToString
                TxtArtaxid.Text = mySqldr.Item("Artaxid").ToString
                TxtArbranchcode.Text = mySqldr.Item("Arbranchcode").ToString
                ComboArpricetype.Text = mySqldr.Item("Arpricetype").ToString
                mySqldr.Close()
                ' The parameter added for the first query is still on myCmd, so this query is
                ' bound to the same SeekCode.
                myselectcmd = "Select * From Arphone Where Arcode=" & myparamname
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myselectcmd
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                Dim myarfax As String = ""
                Dim myartel As String = ""
                Dim myarmoblie As String = ""
                Dim countarfax As Integer = 0
                Dim countartel As Integer = 0
                Dim countarmobile As Integer = 0
                Do Until Not mySqldr.Read()
                    ' Type "4" is fax and every other type counts as telephone, so a type "1" row
                    ' goes into both the telephone and mobile lists. The checks against 3 keep at
                    ' most two numbers of each kind, even though the counters keep rising. Only
                    ' telephone and fax get the extension.
                    If mySqldr.Item("Arphonetype") <> "4" Then
                        countartel += 1
                        If countartel < 3 Then
                            ' Each number is written with a leading comma: "021" with extension
                            ' "5", then "022", gives ",021-5,022".
                            myartel = myartel & "," + mySqldr.Item("Arphoneno")
                            If mySqldr.Item("Arphoneext").ToString.Length <> 0 Then
                                myartel = myartel & "-" & mySqldr.Item("Arphoneext")
                            End If
                        End If
                    End If
                    If mySqldr.Item("Arphonetype") = "4" Then
                        countarfax += 1
                        If countarfax < 3 Then
                            myarfax = myarfax & "," + mySqldr.Item("Arphoneno")
                            If mySqldr.Item("Arphoneext").ToString.Length <> 0 Then
                                myarfax = myarfax & "-" & mySqldr.Item("Arphoneext")
                            End If
                        End If
                    End If
                    If mySqldr.Item("Arphonetype") = "1" Then
                        countarmobile += 1
                        If countarmobile < 3 Then
                            myarmoblie = myarmoblie & "," + mySqldr.Item("Arphoneno")
                        End If

                    End If
                Loop
                ' A box is set only when a number of that kind was found. Otherwise it is left
                ' empty.
                TxtArtel.Text = ""
                TxtArfax.Text = ""
                TxtArmobile.Text = ""
                If myartel.ToString.Length > 0 Then
                    ' Mid from position 2 drops the leading comma, which turns ",021-5,022" into
                    ' "021-5,022". A length past the end just returns the rest of the string.
                    TxtArtel.Text = Mid(myartel, 2, myartel.ToString.Length)
                End If
                If myarfax.ToString.Length > 0 Then
                    TxtArfax.Text = Mid(myarfax, 2, myarfax.ToString.Length)
                    myConn.Close()
                End If
                If myarmoblie.ToString.Length > 0 Then
                    TxtArmobile.Text = Mid(myarmoblie, 2, myarmoblie.ToString.Length)
                    myConn.Close()
                End If
            End If
            ' This runs whether or not a customer row was found, and it closes whichever reader
            ' was opened last.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' The error is shown after the mErrorMsg prefix, and the connection is closed so the
            ' next lookup starts fresh.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
