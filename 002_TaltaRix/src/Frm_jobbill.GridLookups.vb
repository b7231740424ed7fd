' Handles the grid lookups on the job bill form. Each button opens a modal picker dialog. Once the
' dialog closes, the handler reads the shared myFormParameterStr fields and writes those values
' into the focused grid row or a form text box. Picked locations and serial numbers are first
' checked against the View_stlocation or View_stsn database views. A match fills the Locationmain,
' Layer, Box, Channel and SN columns, and a miss blanks them. The queries share myConn, myCmd,
' mySqldr and myDatabasetype, use SqlParam for provider-specific placeholders, and clear mChkLoop
' while a lookup runs.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prefills the reduction dialog with the focused row's Sumcost and Reduceitempercent. CDec
    ''' needs both cells to hold numeric values.
    ''' </summary>
    Private Sub RpReduceitem_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpReduceitem.ButtonClick
        Dim NewFrm As New Frm_seekcalreduce

        NewFrm.Location = New Point(129, 101)
        NewFrm.TxtCost.Value = CDec(GridView.GetFocusedRowCellValue("Sumcost"))
        NewFrm.TxtReducepercent.Value = CDec(GridView.GetFocusedRowCellValue("Reduceitempercent"))
        NewFrm.ShowDialog(Me)

        ' An empty myFormParameterStrA leaves the row unchanged. Otherwise StrB becomes the
        ' percent and StrA the reduced amount.
        If myFormParameterStrA.Length > 0 Then
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), myFormParameterStrB)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Passes the row's item code, description, count, Stcut and SNtype to the location picker. Its
    ''' five results then go to ShowLocationcode, which exits early when the location code is empty.
    ''' </summary>
    Private Sub RpLocationmain_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpLocationmain.ButtonClick
        Dim NewFrm As New Frm_seekstlocation
        NewFrm.TxtStcode.Text = CStr(GridView.GetFocusedRowCellValue("Stcode"))
        NewFrm.TxtStdes.Text = CStr(GridView.GetFocusedRowCellValue("Stdes"))
        NewFrm.TxtStcount.Text = CStr(GridView.GetFocusedRowCellValue("Stcount"))
        NewFrm.mStcut = CDec(GridView.GetFocusedRowCellValue("Stcut"))
        NewFrm.mSNtype = CStr(GridView.GetFocusedRowCellValue("SNtype"))

        NewFrm.ShowDialog(Me)
        ShowLocationcode(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC, myFormParameterStrD, myFormParameterStrE)
    End Sub

    Private Function SqlParam(ByVal Name As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & Name
    End Function

    Private Sub ShowLocationcode(ByVal SeekCode As String, ByVal Seeklayer As String, ByVal Seekbox As String, ByVal Seekchannel As String, ByVal SeekSN As String)
        ' Builds a new command for each lookup so parameters from an earlier query on the shared
        ' myCmd are not carried over.
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New Data.SqlClient.SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select

        Dim mSqlstr As String
        Dim Stcode As String

        Try
            ' An empty code returns before any connection is opened, and the Finally block still
            ' sets mChkLoop back to True.
            If SeekCode.Length = 0 Then Exit Sub
            mChkLoop = False

            With myConn
                ' Closes the shared connection if it is still open, then reopens it with myStrConn
                ' so each lookup starts fresh.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Stcode = CStr(GridView.GetFocusedRowCellValue("Stcode"))
            mSqlstr = "Select * From View_stlocation  Where Stcode =" & SqlParam("Stcode") & " "
            mSqlstr &= "And Locationcode =" & SqlParam("Locationcode") & " And Stlayer=" & SqlParam("Stlayer") & " And Stbox=" & SqlParam("Stbox") & " And "
            mSqlstr &= "Stchannel=" & SqlParam("Stchannel")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstr
                .Connection = myConn
                ' These parameters must be added in the same order as the placeholders appear:
                ' Stcode, Locationcode, Stlayer, Stbox, Stchannel. OleDb matches them by position.
                ' If(x, "") turns Nothing into an empty string.
                .Parameters.AddWithValue("@Stcode", If(Stcode, ""))
                .Parameters.AddWithValue("@Locationcode", If(SeekCode, ""))
                .Parameters.AddWithValue("@Stlayer", If(Seeklayer, ""))
                .Parameters.AddWithValue("@Stbox", If(Seekbox, ""))
                .Parameters.AddWithValue("@Stchannel", If(Seekchannel, ""))

                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used. HasRows reports whether the query matched
            ' anything at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("StLayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("StBox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("StChannel"))
                ' SN is cleared first and set to SeekSN only when the location record's SNtype is
                ' "Y". This keeps a serial number off items that are not tracked by serial.
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                If mySqldr.Item("SNtype") = "Y" Then GridView.SetFocusedRowCellValue(GridView.Columns("SN"), SeekSN)
            Else
                ' When no row matches the item and the picked location, all five location columns
                ' are blanked instead of keeping stale values.
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            End If

            myConn.Close()

            mChkLoop = True
        Catch ex As Exception
            ' The error text is prefixed with mErrorMsg, and the connection is closed. Cells
            ' already written before the failure stay as they are.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        Finally
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Opens the serial picker for the focused item and passes the chosen serial to ShowStSN.
    ''' </summary>
    Private Sub RpStSN_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpStSN.ButtonClick
        Dim NewFrm As New Frm_seekstSN
        NewFrm.TxtStcode.Text = CStr(GridView.GetFocusedRowCellValue("Stcode"))
        NewFrm.TxtStdes.Text = CStr(GridView.GetFocusedRowCellValue("Stdes"))

        NewFrm.ShowDialog(Me)
        ShowStSN(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Works like ShowLocationcode, but looks up a serial for the focused item and takes the
    ''' location from the serial's own record.
    ''' </summary>
    Private Sub ShowStSN(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New Data.SqlClient.SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select

        Dim mSqlstr As String
        Dim Stcode As String

        Try
            If SeekCode.Length = 0 Then Exit Sub
            mChkLoop = False

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Stcode = CStr(GridView.GetFocusedRowCellValue("Stcode"))
            mSqlstr = "Select  *  From View_stsn  WHERE "
            mSqlstr &= " Stcode =" & SqlParam("Stcode")
            mSqlstr &= " And SN =" & SqlParam("SN")
            ' A fixed literal that only matches serials whose SNStatus is 'Y'. Any other status is
            ' treated as not found and blanks the columns.
            mSqlstr &= " And SNStatus='Y'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstr
                .Connection = myConn
                ' The parameter order Stcode then SN must match the placeholder order in the query
                ' for OleDb positional binding.
                .Parameters.AddWithValue("@Stcode", If(Stcode, ""))
                .Parameters.AddWithValue("@SN", If(SeekCode, ""))

                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The layer, box and channel come from the SNLayer, SNBox and SNChannel columns,
                ' not from the Stlayer-style columns used for location lookups.
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("SNLayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("SNBox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("SNChannel"))
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
            End If

            mChkLoop = True
            myConn.Close()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        Finally
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes myFormParameterStrA into TxtPdcode without checking whether it is empty, unlike the
    ''' reduction handler.
    ''' </summary>
    Private Sub BtnSeekStgroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekStgroup.Click
        Dim NewFrm As New Frm_seekpdcode
        NewFrm.Location = New Point(129, 101)
        NewFrm.ShowDialog(Me)
        TxtPdcode.Text = myFormParameterStrA
    End Sub

    Private Sub BtnSeekBrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBrand.Click
        Dim NewFrm As New Frm_seekbrandcode

        NewFrm.Location = New Point(129, 101)
        NewFrm.ShowDialog(Me)
        TxtBrandcode.Text = myFormParameterStrA
    End Sub

    ''' <summary>
    ''' Runs the error code lookup only when the box holds text, so leaving an empty box does
    ''' nothing.
    ''' </summary>
    Private Sub TxtErrorcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtErrorcode.Leave
        If TxtErrorcode.Text.Length > 0 Then ShowErrorcode(TxtErrorcode.Text)
    End Sub

    Private Sub BtnSeekError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekError.Click
        Dim NewFrm As New Frm_seekerrorcode
        NewFrm.Location = New Point(129, 101)
        NewFrm.ShowDialog(Me)
        ' Passes the picked error code to ShowErrorcode without first checking whether it is
        ' empty.
        ShowErrorcode(myFormParameterStrA)
    End Sub

End Class
