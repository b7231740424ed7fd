' Drives a report-selection form for records keyed by Arcode. Two panels of radio buttons each
' pick a filter mode, and each click handler shows only the inputs that mode uses and blanks the
' code text boxes. In code-range and group modes, the seek buttons open a modal lookup form and
' copy the value left in the shared myFormParameterStrA into the begin or end box; the other modes
' show a single combo box preset to its first item. ShowArtel stands apart from the UI: it opens
' the shared connection picked by myDatabasetype, reads the Arphone rows for one code and joins up
' to four of them into a comma-separated phone string.
Partial Public Class Frm_reparcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the phone numbers stored for ChkArcode as one string, such as "5551234-12,5559876",
    ''' built from at most the first four rows the reader yields. It uses the form-wide myConn,
    ''' myCmd and mySqldr, so it replaces whatever command and connection objects those fields held
    ''' before. On any exception it shows a message, closes the connection and returns Nothing.
    ''' </summary>
    Public Function ShowArtel(ByVal ChkArcode As String) As String

        ' Builds a fresh connection and command for the provider numbered by myDatabasetype: 0 is
        ' OleDb, 1 is SQL Server and 2 is MySQL. A new command each call also means parameters
        ' added below never pile up across calls.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySqlqr As String, myRecno As Integer
        Dim myArphoneno As String, myArtel As String
        Dim myDS As DataSet
        mySqlqr = ""
        myArphoneno = ""
        Dim myDR As OleDb.OleDbDataReader
        Dim mySqlReader As SqlClient.SqlDataReader
        Dim myMysqlDR As MySql.Data.MySqlClient.MySqlDataReader
        Dim myRowcount As Integer, myRecords As Integer
        Try
            ' The connection object is new here, but the check keeps the open step valid if it is
            ' ever reached with a connection that is already open.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' OleDb only understands positional "?" placeholders, while SQL Server and MySQL bind
            ' by the "@Arcode" name, so the query text has to follow the provider.
            If myDatabasetype = 0 Then
                mySqlqr = "Select * From Arphone Where Arcode=?"
            Else
                mySqlqr = "Select * From Arphone Where Arcode=@Arcode"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlqr
                .Connection = myConn
                ' For OleDb the parameter name is ignored and the value fills the single "?" by
                ' position. A Nothing code is sent as an empty string instead.
                .Parameters.AddWithValue("@Arcode", If(ChkArcode, ""))
                ' The reader goes into the form-level mySqldr field, not the typed reader locals
                ' declared above.
                mySqldr = .ExecuteReader()
            End With
            ' myRowcount drives the four-row limit below, so it must start at zero on every call.
            myRowcount = 0
            myRecords = 0
            While mySqldr.Read
                myRowcount += 1
                ' myRowcount counts rows from 1, so "< 5" keeps rows 1 to 4.
                If myRowcount < 5 Then
                    ' In VB "+" binds tighter than "&", so the comma and the number are joined
                    ' first. Every kept number therefore adds a leading comma, which the Mid step
                    ' later removes once.
                    myArphoneno = myArphoneno & "," + mySqldr.Item("Arphoneno")
                    ' A database NULL extension turns into an empty string through ToString, so it
                    ' adds no "-" suffix. Only a non-empty extension is appended to the number it
                    ' follows.
                    If mySqldr.Item("Arphoneext").ToString.Length <> 0 Then
                        myArphoneno = myArphoneno & ("-" & mySqldr.Item("Arphoneext"))
                    End If
                End If
            End While
            ' The reader is closed before its connection, and both are closed only after all rows
            ' have been read, because the reader needs the open connection while it reads.
            mySqldr.Close()
            myConn.Close()
            ' Removes the single leading comma. For example, ",5551234-12,5559876" (length 19)
            ' becomes Mid(s, 2, 19) = "5551234-12,5559876"; a length past the end simply takes the
            ' rest. With no rows the string stays empty, myArtel is never assigned, and Nothing is
            ' returned.
            If myArphoneno.Length > 0 Then
                myArtel = Mid(myArphoneno, 2, myArphoneno.Length)
            End If
            Return myArtel

        Catch ex As Exception
            ' mErrorMsg is placed before the exception text. After the message the function ends
            ' without a Return, so callers get Nothing.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Fills TxtCodebegin of the first panel from a lookup dialog. Which lookup opens depends on
    ''' the checked mode: a code lookup for radios 1, 8 and 9, or a group lookup for radio 2. In any
    ''' other mode the button does nothing.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        Dim myfmseek_arcode As Frm_seekarcode
        Dim myfmseek_argroupcode As Frm_seekargroupcode
        If RadioButton1.Checked = True Or RadioButton8.Checked = True Or RadioButton9.Checked = True Then
            myfmseek_arcode = New Frm_seekarcode
            myfmseek_arcode.Location = New System.Drawing.Point(129, 101)
            ' ShowDialog blocks until the lookup closes, so myFormParameterStrA is read only after
            ' the user has chosen or cancelled.
            myfmseek_arcode.ShowDialog(Me)
            ' An empty or all-blank result leaves the text box unchanged. The untrimmed value is
            ' what gets copied.
            If Trim(myFormParameterStrA).Length > 0 Then TxtCodebegin.Text = myFormParameterStrA
        End If
        If RadioButton2.Checked = True Then
            myfmseek_argroupcode = New Frm_seekargroupcode
            myfmseek_argroupcode.Location = New System.Drawing.Point(129, 101)
            myfmseek_argroupcode.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then TxtCodebegin.Text = myFormParameterStrA
        End If
    End Sub
    ''' <summary>
    ''' The end-of-range counterpart of BtnSeek1. Group mode has no end box, so only the code lookup
    ''' for radios 1, 8 and 9 is offered here.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        Dim myfmseek_arcode As Frm_seekarcode
        If RadioButton1.Checked = True Or RadioButton8.Checked = True Or RadioButton9.Checked = True Then
            myfmseek_arcode = New Frm_seekarcode
            myfmseek_arcode.Location = New System.Drawing.Point(129, 101)
            myfmseek_arcode.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then TxtCodeend.Text = myFormParameterStrA
        End If

    End Sub
    ''' <summary>
    ''' Radios 1, 8 and 9 set the same layout: both code labels, both text boxes and both seek
    ''' buttons for a begin-to-end code range, with every combo hidden.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Visible = True
        Label2.Visible = True
        LbArgroupcode.Visible = False
        LbArlevel.Visible = False
        LbArprice.Visible = False
        LbArtype.Visible = False
        LbBirthday.Visible = False
        LbSex.Visible = False
        TxtCodebegin.Visible = True
        TxtCodeend.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        ComboArlevel.Visible = False
        ComboMonth.Visible = False
        ComboArpricetype.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        ' Each mode switch clears both boxes so a code picked under one mode is not carried into
        ' another. This also clears the hidden end box.
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
    End Sub
    ''' <summary>
    ''' Group mode uses only the begin box and BtnSeek1, so the end box and BtnSeek2 are hidden.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Visible = False
        Label2.Visible = False
        LbArgroupcode.Visible = True
        LbArlevel.Visible = False
        LbArprice.Visible = False
        LbArtype.Visible = False
        LbBirthday.Visible = False
        LbSex.Visible = False
        TxtCodebegin.Visible = True
        TxtCodeend.Visible = False
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
        ComboArlevel.Visible = False
        ComboMonth.Visible = False
        ComboArpricetype.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
    End Sub
    ''' <summary>
    ''' From here on, each mode hides the text boxes and seek buttons and shows exactly one label
    ''' and its matching combo.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Visible = False
        Label2.Visible = False
        LbArgroupcode.Visible = False
        LbArlevel.Visible = True
        LbArprice.Visible = False
        LbArtype.Visible = False
        LbBirthday.Visible = False
        LbSex.Visible = False
        TxtCodebegin.Visible = False
        TxtCodeend.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboArlevel.Visible = True
        ' Setting SelectedIndex to 0 preselects the first item. This needs the combo to hold at
        ' least one item, or WinForms throws ArgumentOutOfRangeException.
        ComboArlevel.SelectedIndex = 0
        ComboMonth.Visible = False
        ComboArpricetype.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
    End Sub
    ''' <summary>
    ''' Birthday mode selects by month through ComboMonth.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label1.Visible = False
        Label2.Visible = False
        LbArgroupcode.Visible = False
        LbArlevel.Visible = False
        LbArprice.Visible = False
        LbArtype.Visible = False
        LbBirthday.Visible = True
        LbSex.Visible = False
        TxtCodebegin.Visible = False
        TxtCodeend.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboArlevel.Visible = False
        ComboMonth.Visible = True
        ComboMonth.SelectedIndex = 0
        ComboArpricetype.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
    End Sub
    ''' <summary>
    ''' Sex mode shows ComboArsex.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Label1.Visible = False
        Label2.Visible = False
        LbArgroupcode.Visible = False
        LbArlevel.Visible = False
        LbArprice.Visible = False
        LbArtype.Visible = False
        LbBirthday.Visible = False
        LbSex.Visible = True
        TxtCodebegin.Visible = False
        TxtCodeend.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboArlevel.Visible = False
        ComboMonth.Visible = False
        ComboArpricetype.Visible = False
        ComboArsex.Visible = True
        ComboArsex.SelectedIndex = 0
        ComboArtype.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
    End Sub
    ''' <summary>
    ''' Type mode shows ComboArtype.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Label1.Visible = False
        Label2.Visible = False
        LbArgroupcode.Visible = False
        LbArlevel.Visible = False
        LbArprice.Visible = False
        LbArtype.Visible = True
        LbBirthday.Visible = False
        LbSex.Visible = False
        TxtCodebegin.Visible = False
        TxtCodeend.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboArlevel.Visible = False
        ComboMonth.Visible = False
        ComboArpricetype.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = True
        ComboArtype.SelectedIndex = 0
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
    End Sub
    ''' <summary>
    ''' Price mode pairs LbArprice with ComboArpricetype.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        Label1.Visible = False
        Label2.Visible = False
        LbArgroupcode.Visible = False
        LbArlevel.Visible = False
        LbArprice.Visible = True
        LbArtype.Visible = False
        LbBirthday.Visible = False
        LbSex.Visible = False
        TxtCodebegin.Visible = False
        TxtCodeend.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboArlevel.Visible = False
        ComboMonth.Visible = False
        ComboArpricetype.Visible = True
        ComboArpricetype.SelectedIndex = 0
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
    End Sub
    ''' <summary>
    ''' Same layout as RadioButton1_Click; BtnSeek1 and BtnSeek2 treat radios 1, 8 and 9 alike.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        Label1.Visible = True
        Label2.Visible = True
        LbArgroupcode.Visible = False
        LbArlevel.Visible = False
        LbArprice.Visible = False
        LbArtype.Visible = False
        LbBirthday.Visible = False
        LbSex.Visible = False
        TxtCodebegin.Visible = True
        TxtCodeend.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        ComboArlevel.Visible = False
        ComboMonth.Visible = False
        ComboArpricetype.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
    End Sub
    ''' <summary>
    ''' Same layout as RadioButton1_Click and RadioButton8_Click.
    ''' </summary>
    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        Label1.Visible = True
        Label2.Visible = True
        LbArgroupcode.Visible = False
        LbArlevel.Visible = False
        LbArprice.Visible = False
        LbArtype.Visible = False
        LbBirthday.Visible = False
        LbSex.Visible = False
        TxtCodebegin.Visible = True
        TxtCodeend.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        ComboArlevel.Visible = False
        ComboMonth.Visible = False
        ComboArpricetype.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
    End Sub
    ''' <summary>
    ''' The second panel repeats the first panel's scheme with the "2"-suffixed controls and
    ''' BtnSeek3/BtnSeek4. Radio 10 is its only code-range mode.
    ''' </summary>
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        LbCode2.Visible = True
        LbCode3.Visible = True
        LbArgroupcode2.Visible = False
        LbArlevel2.Visible = False
        LbArPrice2.Visible = False
        LbArtype2.Visible = False
        LbBirthday2.Visible = False
        LbSex2.Visible = False
        TxtCodebegin2.Visible = True
        TxtCodeend2.Visible = True
        BtnSeek3.Visible = True
        BtnSeek4.Visible = True
        ComboArlevel2.Visible = False
        ComboMonth2.Visible = False
        ComboArpricetype2.Visible = False
        ComboArsex2.Visible = False
        ComboArtype2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
    End Sub
    ''' <summary>
    ''' Group mode for the second panel: only TxtCodebegin2 and BtnSeek3 are visible.
    ''' </summary>
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        LbCode2.Visible = False
        LbCode3.Visible = False
        LbArgroupcode2.Visible = True
        LbArlevel2.Visible = False
        LbArPrice2.Visible = False
        LbArtype2.Visible = False
        LbBirthday2.Visible = False
        LbSex2.Visible = False
        TxtCodebegin2.Visible = True
        TxtCodeend2.Visible = False
        BtnSeek3.Visible = True
        BtnSeek4.Visible = False
        ComboArlevel2.Visible = False
        ComboMonth2.Visible = False
        ComboArpricetype2.Visible = False
        ComboArsex2.Visible = False
        ComboArtype2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
    End Sub
    ''' <summary>
    ''' Level mode for the second panel. It resets ComboArlevel2 to its first item under the same
    ''' non-empty requirement.
    ''' </summary>
    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        LbCode2.Visible = False
        LbCode3.Visible = False
        LbArgroupcode2.Visible = False
        LbArlevel2.Visible = True
        LbArPrice2.Visible = False
        LbArtype2.Visible = False
        LbBirthday2.Visible = False
        LbSex2.Visible = False
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeek3.Visible = False
        BtnSeek4.Visible = False
        ComboArlevel2.Visible = True
        ComboArlevel2.SelectedIndex = 0
        ComboMonth2.Visible = False
        ComboArpricetype2.Visible = False
        ComboArsex2.Visible = False
        ComboArtype2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
    End Sub
    ''' <summary>
    ''' Birthday-month mode for the second panel.
    ''' </summary>
    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
        LbCode2.Visible = False
        LbCode3.Visible = False
        LbArgroupcode2.Visible = False
        LbArlevel2.Visible = False
        LbArPrice2.Visible = False
        LbArtype2.Visible = False
        LbBirthday2.Visible = True
        LbSex2.Visible = False
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeek3.Visible = False
        BtnSeek4.Visible = False
        ComboArlevel2.Visible = False
        ComboMonth2.Visible = True
        ComboMonth2.SelectedIndex = 0
        ComboArpricetype2.Visible = False
        ComboArsex2.Visible = False
        ComboArtype2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
    End Sub
    ''' <summary>
    ''' Sex mode for the second panel.
    ''' </summary>
    Private Sub RadioButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click
        LbCode2.Visible = False
        LbCode3.Visible = False
        LbArgroupcode2.Visible = False
        LbArlevel2.Visible = False
        LbArPrice2.Visible = False
        LbArtype2.Visible = False
        LbBirthday2.Visible = False
        LbSex2.Visible = True
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeek3.Visible = False
        BtnSeek4.Visible = False
        ComboArlevel2.Visible = False
        ComboMonth2.Visible = False
        ComboArpricetype2.Visible = False
        ComboArsex2.Visible = True
        ComboArsex2.SelectedIndex = 0
        ComboArtype2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
    End Sub
    ''' <summary>
    ''' Type mode for the second panel.
    ''' </summary>
    Private Sub RadioButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.Click
        LbCode2.Visible = False
        LbCode3.Visible = False
        LbArgroupcode2.Visible = False
        LbArlevel2.Visible = False
        LbArPrice2.Visible = False
        LbArtype2.Visible = True
        LbBirthday2.Visible = False
        LbSex2.Visible = False
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeek3.Visible = False
        BtnSeek4.Visible = False
        ComboArlevel2.Visible = False
        ComboMonth2.Visible = False
        ComboArpricetype2.Visible = False
        ComboArsex2.Visible = False
        ComboArtype2.Visible = True
        ComboArtype2.SelectedIndex = 0
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
    End Sub
    ''' <summary>
    ''' Price mode for the second panel.
    ''' </summary>
    Private Sub RadioButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.Click
        LbCode2.Visible = False
        LbCode3.Visible = False
        LbArgroupcode2.Visible = False
        LbArlevel2.Visible = False
        LbArPrice2.Visible = True
        LbArtype2.Visible = False
        LbBirthday2.Visible = False
        LbSex2.Visible = False
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeek3.Visible = False
        BtnSeek4.Visible = False
        ComboArlevel2.Visible = False
        ComboMonth2.Visible = False
        ComboArpricetype2.Visible = True
        ComboArpricetype2.SelectedIndex = 0
        ComboArsex2.Visible = False
        ComboArtype2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
    End Sub
    ''' <summary>
    ''' Second-panel version of BtnSeek1_Click. Radio 10 opens the code lookup and radio 11 opens
    ''' the group lookup, and both write into TxtCodebegin2.
    ''' </summary>
    Private Sub BtnSeek3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek3.Click
        Dim myfmseek_arcode As Frm_seekarcode
        Dim myfmseek_argroupcode As Frm_seekargroupcode
        If RadioButton10.Checked = True Then
            myfmseek_arcode = New Frm_seekarcode
            myfmseek_arcode.Location = New System.Drawing.Point(129, 101)
            myfmseek_arcode.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then TxtCodebegin2.Text = myFormParameterStrA
        End If
        If RadioButton11.Checked = True Then
            myfmseek_argroupcode = New Frm_seekargroupcode
            myfmseek_argroupcode.Location = New System.Drawing.Point(129, 101)
            myfmseek_argroupcode.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then TxtCodebegin2.Text = myFormParameterStrA
        End If
    End Sub
    ''' <summary>
    ''' Second-panel version of BtnSeek2_Click. It only acts in code-range mode (radio 10) and
    ''' writes the chosen code into TxtCodeend2.
    ''' </summary>
    Private Sub BtnSeek4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek4.Click
        Dim myfmseek_arcode As Frm_seekarcode
        If RadioButton10.Checked = True Then
            myfmseek_arcode = New Frm_seekarcode
            myfmseek_arcode.Location = New System.Drawing.Point(129, 101)
            myfmseek_arcode.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then TxtCodeend2.Text = myFormParameterStrA
        End If

    End Sub

End Class
