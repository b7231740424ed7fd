' Looks up a customer by its Arcode and fills the form's customer fields from the Arcode and
' Arphone tables. The lookup runs when the code box loses focus or after the search dialog closes.
' ShowArcode works through the shared form-level objects myConn, myCmd and mySqldr, and picks the
' command class from myDatabasetype. It runs two parameterised queries in order on one connection,
' closing the first reader before the second query opens its own.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Engine
Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArcode.Leave

        If TxtArcode.Text.Length > 0 Then
            ShowArcode(TxtArcode.Text)
        End If
    End Sub
    Private Sub BtnSeekAr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekAr.Click
        Dim myFrmSearch As New Frm_seekarcode
        myFrmSearch.Location = New Point(129, 101)
        myFrmSearch.ShowDialog(Me)
        ' The code chosen in the dialog is read back from myFormParameterStrA once ShowDialog
        ' returns, and ShowArcode ignores it if it is empty.
        ShowArcode(myFormParameterStrA)
    End Sub
    Private Sub ShowArcode(ByVal SeekCode As String)
        ' Values 0, 1 and 2 select OleDb, SQL Server and MySQL commands; any other value leaves
        ' myCmd as it was.
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Try


            If SeekCode.Length = 0 Then Exit Sub


            With myConn
                ' Closing first lets the connection string be reassigned, since ADO.NET allows
                ' that only on a closed connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds parameters by position through ? placeholders, so the name set below
            ' only matters for the SqlClient and MySQL providers.
            Dim myParamName As String = If(myDatabasetype = 0, "?", "@Arcode")
            Dim mySQL As String = "Select * From Arcode Where Arcode=" & myParamName
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@Arcode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first matching row is used. When none matches, the fields keep their
            ' previous contents, and the reader is closed at the end.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtArcode.Text = mySqldr("Arcode")
                TxtArtitle.Text = mySqldr("Artitle")
                TxtArname.Text = mySqldr("Arname")
                '--------------------------Ar Address-------------------------------
                TxtAraddr1.Text = mySqldr("Araddr1")
                TxtAraddr2.Text = mySqldr("Araddr2")
                TxtAremail.Text = mySqldr("Aremail")
                TxtArwebsite.Text = mySqldr("Arwebsite")
                TxtArtaxid.Text = mySqldr("Artaxid")
                TxtArbranchcode.Text = mySqldr("Arbranchcode")
                '------------------------------------------------------------------
                ComboArpricetype.Text = mySqldr("Arpricetype")
                ' The reader must be closed before the same connection runs the phone query.
                mySqldr.Close()

                '------------------------------Phone------------------------------------------
                mySQL = "Select * From Arphone Where Arcode=" & myParamName
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    Dim myParam As Object = .CreateParameter()
                    myParam.ParameterName = "@Arcode"
                    myParam.Value = SeekCode
                    .Parameters.Add(myParam)
                    mySqldr = .ExecuteReader()
                End With
                '-------------------------------------------------------------------------
                Dim myPhoneFax As String = ""
                Dim myPhoneTel1 As String = ""
                Dim myPhoneMobile As String = ""
                Dim myPhoneTelQty As Integer = 0
                Dim myPhoneFaxQty As Integer = 0
                Dim myPhoneMobileQty As Integer = 0
                ' Phone type 1 is mobile, 4 is fax and every other type is telephone. Only the
                ' first two numbers of each kind are kept, each prefixed with a comma. Telephone
                ' and fax numbers get "-extension" when Arphoneext is non-empty, and mobiles never
                ' do.
                Do While mySqldr.Read
                    If mySqldr("Arphonetype") <> "1" And mySqldr("Arphonetype") <> "4" Then
                        myPhoneTelQty += 1
                        If myPhoneTelQty < (3) Then
                            myPhoneTel1 = myPhoneTel1 & "," + mySqldr("Arphoneno")
                            If mySqldr("Arphoneext").ToString.Length <> 0 Then
                                myPhoneTel1 = myPhoneTel1 & "-" & mySqldr("Arphoneext")
                            End If
                        End If                      'For fax
                    End If
                    If mySqldr("Arphonetype") = "4" Then
                        myPhoneFaxQty += 1
                        If myPhoneFaxQty < (3) Then
                            myPhoneFax = myPhoneFax & "," + mySqldr("Arphoneno")
                            If mySqldr("Arphoneext").ToString.Length <> 0 Then
                                myPhoneFax = myPhoneFax & "-" & mySqldr("Arphoneext")
                            End If
                        End If                      'For mobiles
                    End If
                    If mySqldr("Arphonetype") = "1" Then
                        myPhoneMobileQty += 1
                        If myPhoneMobileQty < (3) Then
                            myPhoneMobile = myPhoneMobile & "," + mySqldr("Arphoneno")
                        End If
                    End If
                Loop
                ' Clearing first means a customer with no numbers of a kind shows an empty box
                ' rather than the previous customer's.
                TxtArtel.Text = ""
                TxtArfax.Text = ""
                TxtArmobile.Text = ""
                If myPhoneTel1.ToString.Length > 0 Then
                    ' Mid from position 2 drops the leading comma and gives
                    ' "021234567-12,029876543". If there is no telephone, the box stays empty.
                    TxtArtel.Text = Mid(myPhoneTel1, 2, myPhoneTel1.ToString.Length)
                End If


                If myPhoneFax.ToString.Length > 0 Then
                    ' For example, fax rows 021111111 and 022222222 build ",021111111,022222222",
                    ' which is shown as "021111111,022222222"; a third fax row is counted but not
                    ' shown.
                    TxtArfax.Text = Mid(myPhoneFax, 2, myPhoneFax.ToString.Length)
                    myConn.Close()
                End If
                If myPhoneMobile.ToString.Length > 0 Then
                    TxtArmobile.Text = Mid(myPhoneMobile, 2, myPhoneMobile.ToString.Length)
                    myConn.Close()
                End If
            End If
            mySqldr.Close()
            myConn.Close()
        Catch myExcp As Exception
            ' A failure in either query is shown after mErrorMsg, and the connection is closed so
            ' the next lookup can reopen it.
            MessageBox.Show(mErrorMsg & myExcp.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try


    End Sub

End Class
