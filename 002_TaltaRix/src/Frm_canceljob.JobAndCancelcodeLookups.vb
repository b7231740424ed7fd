' Fills the cancel-job form's fields from the database by looking up a machine location code, a
' job number or a cancel code. Each Show method builds a one-parameter SELECT for the provider
' chosen by myDatabasetype, reopens the shared myConn with myStrConn, reads the first row through
' mySqldr and copies its columns into the form's controls. Leaving a code text box with text in it
' triggers the matching lookup. Each seek button first opens a search dialog at a fixed position,
' then looks up whatever myFormParameterStrA holds afterwards. A failure inside a lookup shows
' mErrorMsg plus the exception text and closes the connection.
Partial Public Class Frm_canceljob
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the code and description of one machine location into TxtMachinelocationcode and
    ''' TxtMachinelocationdes. If no row matches, both boxes keep their current text.
    ''' </summary>
    Private Sub ShowMachinelocationcode(ByVal SeekCode As String)
        ' Provider 0 gets an OleDb command, 1 a SqlClient command and 2 a MySQL command, so the
        ' same CreateParameter and ExecuteReader calls work for each.
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mySQL As String
        Dim myOleDbDr As OleDb.OleDbDataReader
        Dim mySqlClientDr As SqlClient.SqlDataReader
        Dim myMySqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim ex As Exception
        Dim intI As Integer

        Try
            ' An empty code returns before the connection is touched. A Nothing code throws here
            ' instead, which the Catch below reports.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                ' myConn is shared, so a connection left open by an earlier call is closed before
                ' the connection string is reset and the connection is reopened.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '查询主档资料
            mySQL = "Select * From Machinelocationcode Where Machinelocationcode=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            With mySqldr
                ' Only the first row is read. HasRows is true whenever the query matched, so with
                ' duplicate codes the first returned row wins.
                .Read()
                If .HasRows = True Then
                    ' Assigning a DBNull column to Text raises a cast error, which lands in the
                    ' Catch and stops filling the remaining boxes.
                    TxtMachinelocationcode.Text = .Item("Machinelocationcode")
                    TxtMachinelocationdes.Text = .Item("Machinelocationdes")
                End If

            End With

            myConn.Close()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the job lookup when focus leaves a non-empty job number box. An empty box leaves the
    ''' form unchanged.
    ''' </summary>
    Private Sub TxtJobNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtJobNo.Leave

        If TxtJobNo.Text.Length > 0 Then
            ShowJobNo(TxtJobNo.Text)
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' After the search dialog closes, its result is read from myFormParameterStrA. An empty value
    ''' makes ShowJobNo return without querying.
    ''' </summary>
    Private Sub BtnSeekJobNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekJobNo.Click
        Dim frmW As New Frm_seekjob

        frmW.Location = New Point(129, 101)
        frmW.ShowDialog(Me)
        ShowJobNo(myFormParameterStrA)
    End Sub


    ''' <summary>
    ''' Loads one Jobhead row by Docno into the customer, product, fault, accessory, environment and
    ''' comment fields, following the same connect, query and read steps as ShowMachinelocationcode.
    ''' </summary>
    Private Sub ShowJobNo(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mySQL As String
        Dim myOleDbDr As OleDb.OleDbDataReader
        Dim mySqlClientDr As SqlClient.SqlDataReader
        Dim myMySqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim ex As Exception
        Dim intI As Integer

        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '查询主档资料
            mySQL = "Select * From Jobhead Where Docno=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            With mySqldr
                .Read()
                If .HasRows = True Then
                    TxtJobNo.Text = .Item("Docno")
                    ' The stored Servicetype is 1-based and the combo index is 0-based, so
                    ' Servicetype 1 selects item 0 and 3 selects item 2. A value of 0 gives -1,
                    ' which clears the selection.
                    ComboServicetype.SelectedIndex = CInt(.Item("Servicetype")) - 1
                    TxtArcode.Text = .Item("Arcode")
                    TxtArtitle.Text = .Item("Artitle")
                    TxtArname.Text = .Item("Arname")
                    TxtAraddr1.Text = .Item("Araddr1")
                    TxtAraddr2.Text = .Item("Araddr2")
                    TxtArtel.Text = .Item("Artel")
                    TxtArfax.Text = .Item("Arfax")
                    TxtArmobile.Text = .Item("Armobile")
                    TxtPdcode.Text = .Item("Pdcode")
                    TxtBrandcode.Text = .Item("Brandcode")
                    TxtPdclass.Text = .Item("Pdclass")
                    TxtMachineno.Text = .Item("Machineno")
                    TxtErrorcode.Text = .Item("Errorcode")
                    TxtErrdes1.Text = .Item("Errdes1")
                    TxtErrdes2.Text = .Item("Errdes2")
                    TxtErrdes3.Text = .Item("Errdes3")
                    TxtErrdes4.Text = .Item("Errdes4")
                    TxtAccessory1.Text = .Item("Accessory1")
                    TxtAccessory2.Text = .Item("Accessory2")
                    TxtMachineENV1.Text = .Item("MachineENV1")
                    TxtMachineENV2.Text = .Item("MachineENV2")
                    ' The fields are filled in order, so an error on one column leaves the earlier
                    ' boxes updated and the later ones unchanged.
                    TxtComments.Text = .Item("Comments")
                End If

            End With

            myConn.Close()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the cancel code lookup when focus leaves a non-empty cancel code box.
    ''' </summary>
    Private Sub TxtCancelcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCancelcode.Leave

        If TxtCancelcode.Text.Length > 0 Then
            ShowCancelcode(TxtCancelcode.Text)
            Exit Sub

        End If
    End Sub
    ''' <summary>
    ''' Opens the cancel code search dialog modally at (129, 101) relative to the screen default,
    ''' then looks up the code left in myFormParameterStrA.
    ''' </summary>
    Private Sub BtnSeekCancelcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCancelcode.Click
        Dim frmW As New Frm_seekcancelcode

        frmW.Location = New Point(129, 101)
        frmW.ShowDialog(Me)
        ShowCancelcode(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Loads the cancel code and its two description lines from the Cancelcode table. Text boxes
    ''' are overwritten only when a matching row exists.
    ''' </summary>
    Private Sub ShowCancelcode(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mySQL As String
        Dim myOleDbDr As OleDb.OleDbDataReader
        Dim mySqlClientDr As SqlClient.SqlDataReader
        Dim myMySqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim ex As Exception
        Dim intI As Integer

        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '查询主档资料
            mySQL = "Select * From Cancelcode Where Cancelcode=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            With mySqldr
                .Read()
                If .HasRows = True Then
                    TxtCancelcode.Text = .Item("Cancelcode")
                    TxtCanceldes1.Text = .Item("Canceldes1")
                    TxtCanceldes2.Text = .Item("Canceldes2")
                End If

            End With

            myConn.Close()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the customer lookup through ShowArcode when focus leaves a non-empty Arcode box.
    ''' </summary>
    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArcode.Leave

        If TxtArcode.Text.Length > 0 Then
            ShowArcode(TxtArcode.Text)
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Opens the customer search dialog, then passes myFormParameterStrA to ShowArcode. If that
    ''' value is still empty, the lookup is given an empty code.
    ''' </summary>
    Private Sub BtnSeekAr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekAr.Click
        Dim frmW As New Frm_seekarcode

        frmW.Location = New Point(129, 101)
        frmW.ShowDialog(Me)
        ShowArcode(myFormParameterStrA)
    End Sub

End Class
