' Fills cells in the focused rows of the job form's grids from database lookups: stock location
' and serial number for the stock grid, and person name for the person grid. It also attaches
' linked document files and opens them. Each lookup creates a new connection and command of the
' kind chosen by myModule.myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL), keeps them and the
' reader in shared myModule fields, and runs a parameterised select. The button handlers show a
' picker dialog and pass the code it leaves in myModule.myFormParameterStrA to the matching Show
' routine. The stock lookups write the location, layer, box, channel and SN cells and then call
' CheckDup.
Imports DevExpress.XtraEditors.Controls

Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

#Region "Grid Stlocation"
    ''' <summary>
    ''' Finds the location row in View_stlocation that matches the focused row's Stcode and the
    ''' given location, layer, box and channel, then copies it into the focused GridView row. SeekSN
    ''' is written only when that location's SNtype is "Y".
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String, ByVal Seeklayer As String, ByVal Seekbox As String, ByVal Seekchannel As String, ByVal SeekSN As String)
        Dim myDataSet As DataSet
        Dim myOleDbDr As OleDb.OleDbDataReader
        Dim mySqlClientDr As SqlClient.SqlDataReader
        Dim myMySqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim MySqlStmt As String = String.Empty
        Dim Stcode As String
        ' Gives the placeholder for each parameter: "?" under OleDb, a named marker otherwise. For
        ' example, ParamMark("Stbox") yields "?" when myDatabasetype is 0 and "@Stbox" when it is
        ' 1 or 2.
        Dim ParamMark As Func(Of String, String) = Function(ParamName As String) If(myModule.myDatabasetype = 0, "?", "@" & ParamName)

        Dim ex As Exception
        Dim i As Integer
        ' An empty location code returns before any connection is made, so the grid row is left as
        ' it is.
        If SeekCode.Length = 0 Then Exit Sub
        ' Any other myDatabasetype value leaves myConn and myCmd holding whatever objects they
        ' held before.
        Select Case myModule.myDatabasetype
            Case 0
                '-------------oledb
                myModule.myConn = New OleDb.OleDbConnection
                myModule.myCmd = New OleDb.OleDbCommand
            Case 1
                myModule.myConn = New SqlClient.SqlConnection
                myModule.myCmd = New SqlClient.SqlCommand
            Case 2
                'MySqlConnection
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        MySqlStmt = ""
        Stcode = ""
        Try
            ' mChkLoop stays False until the cells have been written, and Finally sets it back to
            ' True on every path.
            mChkLoop = False
            With myModule.myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString() = myModule.myStrConn
                .Open()
            End With
            ' The stock code comes from the row being edited, so the search is limited to that
            ' item's locations.
            Stcode = Me.GridView.GetFocusedRowCellValue("Stcode")
            MySqlStmt = "Select * From View_stlocation  Where Stcode =" & ParamMark("Stcode") & " "
            MySqlStmt = MySqlStmt & "And Locationcode =" & ParamMark("Locationcode") & " And Stlayer=" & ParamMark("Stlayer") & " And Stbox=" & ParamMark("Stbox") & " And "
            MySqlStmt = MySqlStmt & "Stchannel=" & ParamMark("Stchannel")
            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = MySqlStmt
                .Connection = myModule.myConn
                ' The parameters are added in the same order as their placeholders appear in the
                ' text. OleDb binds "?" by position and ignores the names, so reordering these
                ' lines would mismatch the values.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", If(Stcode, ""))
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                .Parameters.AddWithValue("@Stlayer", If(Seeklayer, ""))
                .Parameters.AddWithValue("@Stbox", If(Seekbox, ""))
                .Parameters.AddWithValue("@Stchannel", If(Seekchannel, ""))
                myModule.mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used. HasRows reports whether the query returned
            ' anything, whatever Read returned.
            myModule.mySqldr.Read()

            If myModule.mySqldr.HasRows = True Then

                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Locationmain"), myModule.mySqldr.Item("Locationcode"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Layer"), myModule.mySqldr.Item("StLayer"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Box"), myModule.mySqldr.Item("StBox"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Channel"), myModule.mySqldr.Item("StChannel"))
                ' SN is cleared first and refilled only for serial-tracked locations. With SNtype
                ' "N", the SN cell ends up empty even if SeekSN was given.
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("SN"), "")
                If myModule.mySqldr.Item("SNtype") = "Y" Then
                    Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("SN"), SeekSN)
                End If
            Else
                ' When nothing matches, all five cells are blanked so values from an earlier
                ' lookup do not stay on the row.
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Locationmain"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Layer"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Box"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Channel"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("SN"), "")

            End If
            myModule.myConn.Close()
            mChkLoop = True
            ' The duplicate check runs only after a successful lookup and after mChkLoop is True
            ' again.
            CheckDup()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myModule.myConn.Close()
        Finally
            mChkLoop = True
        End Try


    End Sub
#End Region

#Region "OpenFileDialog "
    Private Sub RpJoblinkfilepath_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpJoblinkfilepath.ButtonClick
        ' A single catch-all filter, so any file type can be linked.
        OpenFileDialog.Filter = "All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        OpenFileDialog.ShowDialog()
        ' The path and description are written only when the dialog's FileName is not empty.
        If OpenFileDialog.FileName.Length > 0 Then
            ' The description is filled only when it is blank (Len of Nothing is 0), so a typed
            ' description is kept. For example, picking C:\Docs\plan.pdf sets Joblinkdes to
            ' "plan.pdf" and Joblinkfilepath to the full path.
            If Len(GridViewDoclink.GetFocusedRowCellValue("Joblinkdes")) = 0 Then
                GridViewDoclink.SetFocusedRowCellValue(Me.GridViewDoclink.Columns("Joblinkdes"), OpenFileDialog.SafeFileName)
            End If
            GridViewDoclink.SetFocusedRowCellValue(Me.GridViewDoclink.Columns("Joblinkfilepath"), OpenFileDialog.FileName)
        End If
        ' KeyPreview is turned off after the file is picked, so the form no longer receives key
        ' events before the focused control.
        Me.KeyPreview = False
    End Sub


    Private Sub RpJoblinkdes_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpJoblinkdes.ButtonClick
        Try

            ' The stored path is handed to Process.Start, which opens it with its associated
            ' program. Errors such as a missing file are shown after mWarningMsg5 instead of
            ' propagating.
            If Len(GridViewDoclink.GetFocusedRowCellValue("Joblinkfilepath")) > 0 Then
                Process.Start(GridViewDoclink.GetFocusedRowCellValue("Joblinkfilepath"))
            End If

        Catch ex As Exception
            MessageBox.Show(mWarningMsg5 & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

#Region "Grid Stcode"
    ''' <summary>
    ''' Opens the serial-number picker for the focused row's stock item, then looks up whichever
    ''' serial the picker left in myFormParameterStrA.
    ''' </summary>
    Private Sub RpStSN_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpStSN.ButtonClick

        Dim Frm_seekstSNA As Frm_seekstSN

        ' Trim returns an empty string for Nothing, so a row without a stock code also returns
        ' here.
        If Trim(GridView.GetFocusedRowCellValue("Stcode")).Length() = 0 Then Exit Sub
        Frm_seekstSNA = New Frm_seekstSN

        ' The picker opens at a fixed screen position and is given the item's code and description
        ' to show.
        Frm_seekstSNA.Location = New Point(129, 101)
        Frm_seekstSNA.TxtStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
        Frm_seekstSNA.TxtStdes.Text = GridView.GetFocusedRowCellValue("Stdes")
        Frm_seekstSNA.ShowDialog(Me)

        ' A blank result skips the lookup, so the row is left unchanged.
        If Trim(myModule.myFormParameterStrA).Length() > 0 Then
            ShowStSN(myModule.myFormParameterStrA)
        End If

    End Sub

    ''' <summary>
    ''' Finds the serial SeekCode for the focused row's stock code in View_stsn and copies its
    ''' stored location (SNLayer, SNBox, SNChannel) into the row.
    ''' </summary>
    Private Sub ShowStSN(ByVal SeekCode As String)

        Dim myDataSet As DataSet
        Dim myOleDbDr As OleDb.OleDbDataReader
        Dim mySqlClientDr As SqlClient.SqlDataReader
        Dim myMySqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim MySqlStmt As String = String.Empty
        Dim Stcode As String
        Dim ParamMark As Func(Of String, String) = Function(ParamName As String) If(myModule.myDatabasetype = 0, "?", "@" & ParamName)

        Dim ex As Exception
        Dim i As Integer
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myModule.myDatabasetype
            Case 0
                '-------------oledb
                myModule.myConn = New OleDb.OleDbConnection
                myModule.myCmd = New OleDb.OleDbCommand
            Case 1
                myModule.myConn = New SqlClient.SqlConnection
                myModule.myCmd = New SqlClient.SqlCommand
            Case 2
                'MySqlConnection
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        MySqlStmt = ""
        Stcode = ""
        Try
            mChkLoop = False
            With myModule.myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString() = myModule.myStrConn
                .Open()
            End With
            Stcode = Me.GridView.GetFocusedRowCellValue("Stcode")

            MySqlStmt = "Select  *  From View_stsn  WHERE "
            MySqlStmt = MySqlStmt & " Stcode =" & ParamMark("Stcode")
            MySqlStmt = MySqlStmt & " And SN =" & ParamMark("SN")
            ' The status condition is literal text rather than a parameter, so only serials whose
            ' SNStatus is 'Y' can match.
            MySqlStmt = MySqlStmt & " And SNStatus='Y'"

            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = MySqlStmt
                .Connection = myModule.myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", If(Stcode, ""))
                .Parameters.AddWithValue("@SN", SeekCode)
                myModule.mySqldr = .ExecuteReader
            End With

            myModule.mySqldr.Read()
            If myModule.mySqldr.HasRows = True Then

                ' The SN cell is set from the database row, and location, layer, box and channel
                ' come from that serial's own columns.
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("SN"), myModule.mySqldr.Item("SN"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Locationmain"), myModule.mySqldr.Item("Locationcode"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Layer"), myModule.mySqldr.Item("SNLayer"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Box"), myModule.mySqldr.Item("SNBox"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Channel"), myModule.mySqldr.Item("SNChannel"))
            Else
                ' When nothing matches, the row is blanked, including any SN already typed into
                ' it.
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("SN"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Locationmain"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Layer"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Box"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Channel"), "")
            End If
            ' Here CheckDup runs before the connection is closed, whereas ShowLocationcode closes
            ' the connection first.
            mChkLoop = True
            CheckDup()
            myModule.myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myModule.myConn.Close()
        Finally
            mChkLoop = True
        End Try


    End Sub
#End Region

#Region "Grid Person"

    ''' <summary>
    ''' Opens the person picker and always passes its result to ShowPerson. No blank check is made
    ''' here; ShowPerson returns early on an empty code.
    ''' </summary>
    Private Sub RpPersoncode_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpPersoncode.ButtonClick

        Dim Frm_seekpersoncodeA As Frm_seekpersoncode

        Frm_seekpersoncodeA = New Frm_seekpersoncode

        Frm_seekpersoncodeA.Location = New Point(129, 101)

        Frm_seekpersoncodeA.ShowDialog(Me)
        ShowPerson(myModule.myFormParameterStrA)

    End Sub

    ''' <summary>
    ''' Looks up SeekCode in the Personcode table and writes the code and name into the focused
    ''' GridViewPerson row. An unknown code clears both cells. Unlike the stock lookups, it does not
    ''' call CheckDup.
    ''' </summary>
    Private Sub ShowPerson(ByVal SeekCode As String)

        Dim myDataSet As DataSet
        Dim myOleDbDr As OleDb.OleDbDataReader
        Dim mySqlClientDr As SqlClient.SqlDataReader
        Dim myMySqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim MySqlStmt As String = String.Empty
        Dim Stcode As String
        Dim ParamMark As Func(Of String, String) = Function(ParamName As String) If(myModule.myDatabasetype = 0, "?", "@" & ParamName)

        Dim ex As Exception
        Dim i As Integer

        'Personcode , Personname ,
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myModule.myDatabasetype
            Case 0
                '-------------oledb
                myModule.myConn = New OleDb.OleDbConnection
                myModule.myCmd = New OleDb.OleDbCommand
            Case 1
                myModule.myConn = New SqlClient.SqlConnection
                myModule.myCmd = New SqlClient.SqlCommand
            Case 2
                'MySqlConnection
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        MySqlStmt = ""
        Stcode = ""
        Try
            mChkLoop = False
            With myModule.myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString() = myModule.myStrConn
                .Open()
            End With
            MySqlStmt = "Select  *  From Personcode  WHERE  Personcode =" & ParamMark("Personcode")
            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = MySqlStmt
                .Connection = myModule.myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", SeekCode)
                myModule.mySqldr = .ExecuteReader
            End With

            myModule.mySqldr.Read()

            If myModule.mySqldr.HasRows = True Then
                ' The code written is the one searched for, and the name comes from the matching
                ' row.
                Me.GridViewPerson.SetFocusedRowCellValue(Me.GridViewPerson.Columns("Personcode"), SeekCode)
                Me.GridViewPerson.SetFocusedRowCellValue(Me.GridViewPerson.Columns("Personname"), myModule.mySqldr.Item("Personname"))
            Else
                Me.GridViewPerson.SetFocusedRowCellValue(Me.GridViewPerson.Columns("Personcode"), "")
                Me.GridViewPerson.SetFocusedRowCellValue(Me.GridViewPerson.Columns("Personname"), "")
            End If

            myModule.myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myModule.myConn.Close()
        Finally
            ' mChkLoop is restored whether the lookup succeeded or failed.
            mChkLoop = True
        End Try


    End Sub

#End Region


End Class
