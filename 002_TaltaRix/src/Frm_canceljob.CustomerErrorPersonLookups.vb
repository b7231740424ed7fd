' Looks up a customer, an error code and a person code on the cancel-job form and copies the
' matching columns into its text boxes. It also sends the save button to add or edit. Each lookup
' builds a command for the provider chosen by myModule.myDatabasetype and reopens the shared
' myConn with myModule.myStrConn. The code is bound through SeekMarker and SetSeekParameter, so
' one SQL text serves OleDb's positional "?" and the named "@SeekCode" of the other providers.
' Seek buttons open a modal picker, then read the chosen code from myFormParameterStrA once it
' closes. Errors go to a message box and the connection is closed.
Imports MySql.Data

Partial Public Class Frm_canceljob
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Type 0 creates OleDb commands, which bind by position, so they get "?". The other types get
    ''' the named marker, which must match the name used in SetSeekParameter.
    ''' </summary>
    Private Function SeekMarker() As String
        If myModule.myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@SeekCode"
    End Function

    ''' <summary>
    ''' Clears earlier parameters so each query carries exactly one. The parameter is built through
    ''' late binding on Object, so one routine fills OleDb, SqlClient or MySql commands alike. It
    ''' must run after myCmd holds the command being executed.
    ''' </summary>
    Private Sub SetSeekParameter(ByVal SeekCode As String)
        Dim prm As Object
        myCmd.Parameters.Clear()
        prm = myCmd.CreateParameter()
        prm.ParameterName = "@SeekCode"
        prm.Value = SeekCode
        myCmd.Parameters.Add(prm)
    End Sub

    ''' <summary>
    ''' Fills the customer fields from Arcode, then builds the telephone, fax and mobile lists from
    ''' Arphone rows with the same code, reusing one connection and one reader variable for both
    ''' queries.
    ''' </summary>
    Private Sub ShowArcode(ByVal SeekCode As String)
        If myModule.myDatabasetype = 0 Then
            myModule.myCmd = New OleDb.OleDbCommand
        ElseIf myModule.myDatabasetype = 1 Then
            myModule.myCmd = New SqlClient.SqlCommand
        ElseIf myModule.myDatabasetype = 2 Then
            myModule.myCmd = New MySqlClient.MySqlCommand
        End If
        Dim sqlstr As String
        Dim oledr As OleDb.OleDbDataReader
        Dim sqldr As SqlClient.SqlDataReader
        Dim mydr As MySqlClient.MySqlDataReader

        Try
            ' An empty code returns before the connection is touched, and the text boxes keep
            ' their values.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            ' ConnectionString can only be changed on a closed connection, so an open one is
            ' closed first.
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myModule.myStrConn
            myConn.Open()

            '\\จัดข้อมูลเรียกดู----------------------------
            sqlstr = "Select * From Arcode Where Arcode=" & SeekMarker() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                SetSeekParameter(SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. When there is none, the customer fields keep
            ' their old values and the phone query is skipped.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                ' The reader is closed before the second query, since that query runs on the same
                ' connection.
                mySqldr.Close()

                sqlstr = "Select * From Arphone Where Arcode=" & SeekMarker() & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sqlstr
                    .Connection = myConn
                    SetSeekParameter(SeekCode)
                    mySqldr = .ExecuteReader
                End With

                ' Each counter counts rows of its kind, but only the first two are kept. For
                ' example, three telephone rows 0211, 0222 and 0233 build ",0211,0222".
                Dim mTel, mFax, mMobile As String
                Dim itel As Integer
                Dim ifx As Integer
                Dim imo As Integer
                mTel = ""
                mFax = ""
                mMobile = ""
                itel = 0
                ifx = 0
                imo = 0
                While mySqldr.Read
                    ' Rows of type 1 go to the mobile list and type 4 to the fax list. Every other
                    ' type goes to the telephone list.
                    If mySqldr.Item("Arphonetype") <> "1" And mySqldr.Item("Arphonetype") <> "4" Then
                        itel = itel + 1
                        If itel < 3 Then
                            mTel = mTel & "," + mySqldr.Item("Arphoneno")
                            ' A non-empty extension is joined with a dash, for telephone and fax
                            ' only. For example, number 0211 with extension 12 gives "0211-12".
                            If mySqldr.Item("Arphoneext").ToString.Length <> 0 Then
                                mTel = mTel & "-" & mySqldr.Item("Arphoneext")
                            End If
                        End If
                    End If
                    If mySqldr.Item("Arphonetype") = "4" Then
                        ifx = ifx + 1
                        If ifx < 3 Then
                            mFax = mFax & "," + mySqldr.Item("Arphoneno")
                            If mySqldr.Item("Arphoneext").ToString.Length <> 0 Then
                                mFax = mFax & "-" & mySqldr.Item("Arphoneext")
                            End If
                        End If
                    End If

                    If mySqldr.Item("Arphonetype") = "1" Then
                        imo = imo + 1
                        If imo < 3 Then
                            mMobile = mMobile & "," + mySqldr.Item("Arphoneno")
                        End If
                    End If


                End While
                ' Each number was added with a leading comma, so Mid from position 2 drops only
                ' the first one. For example ",0211,0222" becomes "0211,0222". A field is left
                ' empty when no number of that kind was found.
                TxtArtel.Text = ""
                TxtArfax.Text = ""
                TxtArmobile.Text = ""
                If mTel.ToString.Length > 0 Then
                    TxtArtel.Text = Mid(mTel, 2, mTel.ToString.Length)
                End If

                If mFax.ToString.Length > 0 Then
                    TxtArfax.Text = Mid(mFax, 2, mFax.ToString.Length)
                    myConn.Close()
                End If

                If mMobile.ToString.Length > 0 Then
                    TxtArmobile.Text = Mid(mMobile, 2, mMobile.ToString.Length)
                    myConn.Close()
                End If
            End If
            ' Reached on both the found and not-found paths, so the reader and connection are
            ' closed either way.
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception

            ' mErrorMsg is put in front of the exception text. The connection is closed so the
            ' next lookup can set its string and reopen.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        End Try
    End Sub

    ''' <summary>
    ''' The picked product code is copied straight into the text box, with no database lookup.
    ''' </summary>
    Private Sub BtnSeekPdcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPdcode.Click
        Dim myfrm As New Frm_seekpdcode
        myfrm.Location = New Point(129, 101)
        myfrm.ShowDialog(Me)
        TxtPdcode.Text = myFormParameterStrA

    End Sub
    Private Sub BtnSeekBrandcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBrandcode.Click
        Dim myfrm As New Frm_seekbrandcode
        myfrm.Location = New Point(129, 101)
        myfrm.ShowDialog(Me)
        TxtBrandcode.Text = myFormParameterStrA
    End Sub
    ''' <summary>
    ''' Only non-empty text triggers the lookup, so leaving an empty box changes nothing.
    ''' </summary>
    Private Sub TxtErrorcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtErrorcode.Leave
        If TxtErrorcode.Text.Length > 0 Then
            ShowErrorcode(TxtErrorcode.Text)


        End If
    End Sub
    ''' <summary>
    ''' The picked code goes through ShowErrorcode, which returns early if myFormParameterStrA is
    ''' empty.
    ''' </summary>
    Private Sub BtnSeekError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekError.Click
        Dim myfrm As New Frm_seekerrorcode
        myfrm.Location = New Point(129, 101)
        myfrm.ShowDialog(Me)
        ShowErrorcode(myFormParameterStrA)


    End Sub
    ''' <summary>
    ''' Unlike the other lookups, an unknown code clears all five boxes, including the typed code.
    ''' mChkLoop is False while the lookup runs.
    ''' </summary>
    Private Sub ShowErrorcode(ByVal SeekCode As String)
        If myModule.myDatabasetype = 0 Then
            myModule.myCmd = New OleDb.OleDbCommand
        ElseIf myModule.myDatabasetype = 1 Then
            myModule.myCmd = New SqlClient.SqlCommand
        ElseIf myModule.myDatabasetype = 2 Then
            myModule.myCmd = New MySqlClient.MySqlCommand
        End If
        Dim sqlstr As String
        Dim oledr As OleDb.OleDbDataReader
        Dim sqldr As SqlClient.SqlDataReader
        Dim mydr As MySqlClient.MySqlDataReader

        Try
            ' Exit Sub inside Try still runs the Finally block, so mChkLoop is set back to True
            ' here too.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            mChkLoop = False
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myModule.myStrConn
            myConn.Open()

            '\\จัดข้อมูลเรียกดู----------------------------
            sqlstr = "Select  *  From Errorcode  WHERE  Errorcode=" & SeekMarker() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                SetSeekParameter(SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The code box is rewritten from the row, so it shows the stored value rather than
                ' what was typed.
                TxtErrorcode.Text = mySqldr.Item("Errorcode")
                TxtErrdes1.Text = mySqldr.Item("Errdes1")
                TxtErrdes2.Text = mySqldr.Item("Errdes2")
                TxtErrdes3.Text = mySqldr.Item("Errdes3")
                TxtErrdes4.Text = mySqldr.Item("Errdes4")
            Else
                TxtErrorcode.Text = ""
                TxtErrdes1.Text = ""
                TxtErrdes2.Text = ""
                TxtErrdes3.Text = ""
                TxtErrdes4.Text = ""
            End If

            myConn.Close()


        Catch ex As Exception

            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        Finally
            ' Runs on success, failure and early exit alike, so mChkLoop never stays False after
            ' this method.
            mChkLoop = True

        End Try
    End Sub
    ''' <summary>
    ''' As with the error code, only a non-empty person code is looked up when the box loses focus.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If TxtPersoncode.Text.Length > 0 Then
            ShowPersoncode(TxtPersoncode.Text)


        End If
    End Sub
    ''' <summary>
    ''' The picked code is looked up, which fills both the code and the name.
    ''' </summary>
    Private Sub BtnSeekPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPerson.Click
        Dim myfrm As New Frm_seekpersoncode
        myfrm.Location = New Point(129, 101)
        myfrm.ShowDialog(Me)
        ShowPersoncode(myFormParameterStrA)

    End Sub
    ''' <summary>
    ''' Fills the person code and name from the first matching Personcode row. When no row matches,
    ''' both boxes keep their current text.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        If myModule.myDatabasetype = 0 Then
            myModule.myCmd = New OleDb.OleDbCommand
        ElseIf myModule.myDatabasetype = 1 Then
            myModule.myCmd = New SqlClient.SqlCommand
        ElseIf myModule.myDatabasetype = 2 Then
            myModule.myCmd = New MySqlClient.MySqlCommand
        End If
        Dim sqlstr As String
        Dim oledr As OleDb.OleDbDataReader
        Dim sqldr As SqlClient.SqlDataReader
        Dim mydr As MySqlClient.MySqlDataReader

        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myModule.myStrConn
            myConn.Open()

            '\\จัดข้อมูลเรียกดู----------------------------
            sqlstr = "Select * From Personcode Where Personcode=" & SeekMarker() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                SetSeekParameter(SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")

            End If
            mySqldr.Close()
            myConn.Close()


        Catch ex As Exception

            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Saving is handed to SaveData, so the permission and mode checks live in one place.
    ''' </summary>
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click

        SaveData()
    End Sub
    ''' <summary>
    ''' Does nothing when both mCanadd and mCanedit are "N". Otherwise, a ChkMode result of "A" for
    ''' the form's title adds a record, and any other result edits one.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then
        Else
            If ChkMode(Me.Text) = "A" Then
                AddData()
            Else
                EditData()
            End If
        End If

    End Sub


End Class
