' Drives a report-options form with two parallel filter panels, the second using controls suffixed
' 2. Radio buttons 1–4 and 5–8 each reconfigure their panel: they clear the begin/end code range,
' show the seek buttons, and show at most one of the month, Aplevel or Aptype combos with its
' label in a fixed spot. The seek buttons open Frm_seekapcode modally and read the chosen code
' back from the shared myFormParameterStrA. SetApgroupcode fills all three Apgroupcode combos from
' one query, and the GetApgroupcode functions recover the code from a combo's "code = description"
' text.
Partial Public Class Frm_repapcode
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Range-only mode for the first panel: every extra combo and label is hidden, and the range
    ''' boxes are cleared and shown. The handler does not test Checked, so it also runs when its
    ''' button is cleared because another one is picked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged
        LbAptype.Visible = False
        LbAplevel.Visible = False
        LbMonth.Visible = False
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = True
        TxtMultiend.Visible = True
        ComboMonth.Visible = False
        ComboAptype.Visible = False
        ComboAplevel.Visible = False
        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton2.CheckedChanged
        LbAptype.Visible = False
        LbAplevel.Visible = False
        LbMonth.Visible = True
        ' RadioButton3 and RadioButton4 move their label and combo to these same points, so
        ' whichever filter is active sits in one shared slot beside the range boxes.
        LbMonth.Location = New Point(472, 106)
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = True
        TxtMultiend.Visible = True
        ' SelectedIndex is zero-based while Month runs 1–12, so in March (3) index 2 is chosen,
        ' which is the current month when the list starts with January.
        ComboMonth.SelectedIndex = Date.Now.Month - 1
        ComboMonth.Visible = True
        ComboAptype.Visible = False
        ComboAplevel.Visible = False

        ComboMonth.Location = New Point(575, 103)

        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton3.CheckedChanged
        LbAptype.Visible = False
        LbAplevel.Visible = True
        LbMonth.Visible = False
        LbAplevel.Location = New Point(472, 106)
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = True
        TxtMultiend.Visible = True
        ComboMonth.Visible = False
        ComboAptype.Visible = False
        ComboAplevel.Visible = True

        ComboAplevel.Location = New Point(575, 103)

        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton4.CheckedChanged
        LbAptype.Visible = True
        LbAplevel.Visible = False
        LbMonth.Visible = False
        LbAptype.Location = New Point(472, 106)
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = True
        TxtMultiend.Visible = True
        ComboMonth.Visible = False
        ComboAptype.Visible = True
        ComboAplevel.Visible = False

        ComboAptype.Location = New Point(575, 103)

        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True
    End Sub

    ''' <summary>
    ''' The second panel mirrors the first with its suffix-2 controls, but here RadioButton6 shows
    ''' Aptype and RadioButton8 shows the month, the reverse of RadioButton2 and RadioButton4.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton5.CheckedChanged
        LbAptype2.Visible = False
        LbAplevel2.Visible = False
        LbMonth2.Visible = False
        TxtMultibegin2.Text = ""
        TxtMultiend2.Text = ""
        TxtMultibegin2.Visible = True
        TxtMultiend2.Visible = True
        ComboMonth2.Visible = False
        ComboAptype2.Visible = False
        ComboAplevel2.Visible = False

        BtnSeekBegin2.Visible = True
        BtnSeekEnd2.Visible = True
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton6.CheckedChanged
        LbAptype2.Visible = True
        LbAplevel2.Visible = False
        LbMonth2.Visible = False
        LbAptype2.Location = New Point(472, 106)
        TxtMultibegin2.Text = ""
        TxtMultiend2.Text = ""
        TxtMultibegin2.Visible = True
        TxtMultiend2.Visible = True
        ComboMonth2.Visible = False
        ComboAptype2.Visible = True
        ComboAplevel2.Visible = False

        ComboAptype2.Location = New Point(575, 103)

        BtnSeekBegin2.Visible = True
        BtnSeekEnd2.Visible = True
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton7.CheckedChanged
        LbAptype2.Visible = False
        LbAplevel2.Visible = True
        LbMonth2.Visible = False
        LbAplevel2.Location = New Point(472, 106)
        TxtMultibegin2.Text = ""
        TxtMultiend2.Text = ""
        TxtMultibegin2.Visible = True
        TxtMultiend2.Visible = True
        ComboMonth2.Visible = False
        ComboAptype2.Visible = False
        ComboAplevel2.Visible = True

        ComboAplevel2.Location = New Point(575, 103)

        BtnSeekBegin2.Visible = True
        BtnSeekEnd2.Visible = True
    End Sub

    Private Sub RadioButton8_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton8.CheckedChanged
        LbAptype2.Visible = False
        LbAplevel2.Visible = False
        LbMonth2.Visible = True
        LbMonth2.Location = New Point(472, 106)
        TxtMultibegin2.Text = ""
        TxtMultiend2.Text = ""
        TxtMultibegin2.Visible = True
        TxtMultiend2.Visible = True
        ComboMonth2.SelectedIndex = Date.Now.Month - 1
        ComboMonth2.Visible = True
        ComboAptype2.Visible = False
        ComboAplevel2.Visible = False

        ComboMonth2.Location = New Point(575, 103)


        BtnSeekBegin2.Visible = True
        BtnSeekEnd2.Visible = True
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the search form closes, so myFormParameterStrA is read only after
    ''' that form has had its chance to set it.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeekBegin.Click
        Dim frm As New Frm_seekapcode()
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        ' Only a non-blank result overwrites the begin box; a blank or whitespace-only value
        ' leaves the current text as it was.
        If Trim(myFormParameterStrA).Length > 0 Then TxtMultibegin.Text = myFormParameterStrA
    End Sub

    Private Sub BtnSeekEnd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeekEnd.Click
        Dim frm As New Frm_seekapcode()
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then TxtMultiend.Text = myFormParameterStrA
    End Sub

    ''' <summary>
    ''' Each of the three refresh buttons reloads every group combo at once, not only the one on its
    ''' own panel.
    ''' </summary>
    Private Sub BtnRefreshAp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRefreshAp.Click
        Call SetApgroupcode()
    End Sub
    ''' <summary>
    ''' Rebuilds the three group combos from the Apgroupcode table. myDatabasetype picks the
    ''' provider: 0 OleDb, 1 SQL Server client, 2 MySQL; any other value leaves myConn and myCmd as
    ''' they were.
    ''' </summary>
    Private Sub SetApgroupcode()
        Dim mySql As String = ""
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
        Select Case myDatabasetype
            Case 0

                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Try
            ' The Finally block resets the cursor, so it is restored whether the load succeeds or
            ' throws.
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                ' ADO.NET does not allow ConnectionString to be changed on an open connection, so
                ' it is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Ordering by code makes the entries appear sorted after the leading ALL.
            mySql = "Select * From Apgroupcode Order by Apgroupcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Each combo is cleared and seeded with ALL first, so index 0 is ALL and repeated
            ' refreshes do not duplicate entries.
            ComboApgroupcode1.Items.Clear()
            ComboApgroupcode1.Items.Add("ALL")
            ComboApgroupcode.Items.Clear()
            ComboApgroupcode.Items.Add("ALL")
            ComboApgroupcode2.Items.Clear()
            ComboApgroupcode2.Items.Add("ALL")
            Do While mySqldr.Read
                ' Items take the form "code = description", e.g. "A01 = Trade"; the GetApgroupcode
                ' functions depend on this " = " separator to recover the code.
                ComboApgroupcode.Items.Add(mySqldr.Item("Apgroupcode") & " = " & mySqldr.Item("Apgroupdes"))
                ComboApgroupcode1.Items.Add(mySqldr.Item("Apgroupcode") & " = " & mySqldr.Item("Apgroupdes"))
                ComboApgroupcode2.Items.Add(mySqldr.Item("Apgroupcode") & " = " & mySqldr.Item("Apgroupdes"))
            Loop
            mySqldr.Close()
            myConn.Close()
            ' These counts are at least 1 because ALL was added, so on success every combo ends
            ' with ALL selected.
            If ComboApgroupcode1.Items.Count > 0 Then ComboApgroupcode1.SelectedIndex = 0
            If ComboApgroupcode.Items.Count > 0 Then ComboApgroupcode.SelectedIndex = 0
            If ComboApgroupcode2.Items.Count > 0 Then ComboApgroupcode2.SelectedIndex = 0
        Catch ex As Exception
            ' On failure the message is prefixed with mErrorMsg and the connection is closed; the
            ' combos keep whatever was added before the error.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns the group code from ComboApgroupcode's text, or an empty string when no "=" is
    ''' found, as with the ALL entry.
    ''' </summary>
    Public Function GetApgroupcode() As String
        Dim i As Integer = 0
        GetApgroupcode = ""
        ' Scans right to left without exiting, so the value kept comes from the leftmost "="; the
        ' last character is never checked. For "A01 = Trade" the "=" is at position 5 and
        ' Mid(text, 1, 3) gives "A01", dropping the space before it.
        For i = ComboApgroupcode.Text.Length - 1 To 1 Step -1
            If Mid(ComboApgroupcode.Text, i, 1) = "=" Then
                GetApgroupcode = Mid(ComboApgroupcode.Text, 1, i - 2)
            End If
        Next
    End Function

    ''' <summary>
    ''' Same parsing as GetApgroupcode, applied to ComboApgroupcode1.
    ''' </summary>
    Public Function GetApgroupcode1() As String
        Dim i As Integer = 0
        GetApgroupcode1 = ""
        For i = ComboApgroupcode1.Text.Length - 1 To 1 Step -1
            If Mid(ComboApgroupcode1.Text, i, 1) = "=" Then
                GetApgroupcode1 = Mid(ComboApgroupcode1.Text, 1, i - 2)
            End If
        Next
    End Function

    ''' <summary>
    ''' Same parsing as GetApgroupcode, applied to ComboApgroupcode2.
    ''' </summary>
    Public Function GetApgroupcode2() As String
        Dim i As Integer = 0
        GetApgroupcode2 = ""
        For i = ComboApgroupcode2.Text.Length - 1 To 1 Step -1
            If Mid(ComboApgroupcode2.Text, i, 1) = "=" Then
                GetApgroupcode2 = Mid(ComboApgroupcode2.Text, 1, i - 2)
            End If
        Next
    End Function

    ''' <summary>
    ''' Reloads all three group combos, like the other refresh buttons.
    ''' </summary>
    Private Sub BtnApgroupcode1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnApgroupcode1.Click
        Call SetApgroupcode()
    End Sub

    ''' <summary>
    ''' Same search flow as BtnSeekBegin, filling the second panel's begin box.
    ''' </summary>
    Private Sub BtnSeekBegin2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeekBegin2.Click
        Dim frm As New Frm_seekapcode()
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then TxtMultibegin2.Text = myFormParameterStrA
    End Sub

    ''' <summary>
    ''' Same search flow, filling the second panel's end box; a blank result leaves it unchanged.
    ''' </summary>
    Private Sub BtnSeekEnd2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeekEnd2.Click
        Dim frm As New Frm_seekapcode()
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then TxtMultiend2.Text = myFormParameterStrA
    End Sub

    ''' <summary>
    ''' Also reloads all three group combos, not just ComboApgroupcode2.
    ''' </summary>
    Private Sub BtnRefreshAp2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRefreshAp2.Click
        Call SetApgroupcode()
    End Sub
End Class
