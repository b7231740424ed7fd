' Loads one stored receiving document, found by its Docno, into this form: header columns from
' Recvhead go into the edit controls, Recvdetail and Recvpay rows go into two grids, and Recvrefer
' rows go into dsRecvrefer. The database provider and its placeholder style are chosen from
' myModule.myDatabasetype (0 OleDb, 1 SqlClient, 2 MySql). One connection is opened and reused,
' first by a reader and then by three adapter fills. The reader is closed before the fills run.
' Two handlers fill the supplier fields through ShowApcode, either from the typed code or from the
' code the search dialog leaves in myFormParameterStrA.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty code returns at once without touching the database. When no header row matches, the
    ''' controls keep their current values and the title is not changed. Any exception is shown as a
    ''' warning and the connection is closed.
    ''' </summary>
    Private Sub ShowRecv(ByVal SeekCode As String)
        Dim ds As DataSet
        Dim strSql As String
        Dim docParam As String

        If SeekCode.Length = 0 Then
            Return
        End If
        'connect to database
        Select Case myModule.myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        ' OleDb binds "?" markers by position, so the "@Docno" name passed to AddWithValue only
        ' matters for SqlClient and MySql, which bind by name.
        If myModule.myDatabasetype = 0 Then
            docParam = "?"
        Else
            docParam = "@Docno"
        End If

        strSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With

            strSql = "Select * From Recvhead Where Docno=" & docParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                ' The code goes in as a parameter, not spliced into the SQL text, and it is bound
                ' as a string.
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader          'Execute SQL and Readout to mySqldr
            End With
            ' Read moves to the first matching row, and HasRows then tells whether the query
            ' matched anything.
            mySqldr.Read()                             'Read a record to mySqldr
            If mySqldr.HasRows = True Then      'if no record in Table,exit program
                ' Finding a row switches the title to edit mode through SetMode.
                Me.Text = SetMode(mFormtext, "Edit")

                Me.TxtDocno.Text = mySqldr.Item("Docno")
                Me.TxtRefdoc.Text = mySqldr.Item("Refdoc")
                Me.TxtPodoc.Text = mySqldr.Item("Podoc")
                Me.TxtTimes.Text = mySqldr.Item("Times")
                Me.TxtDays.DateTime = mySqldr.Item("Days")

                Me.TxtApcode.Text = mySqldr.Item("Apcode")
                Me.TxtAptitle.Text = mySqldr.Item("Aptitle")
                Me.TxtApname.Text = mySqldr.Item("Apname")
                Me.TxtApaddr1.Text = mySqldr.Item("Apaddr1")
                Me.TxtApaddr2.Text = mySqldr.Item("Apaddr2")
                Me.TxtAptel.Text = mySqldr.Item("Aptel")
                Me.TxtApfax.Text = mySqldr.Item("Apfax")
                Me.TxtAptaxid.Text = mySqldr.Item("Aptaxid")
                Me.TxtApbranchcode.Text = mySqldr.Item("Apbranchcode")
                ' Stored codes start at 1 while combo indexes start at 0, so a Buytype of 2
                ' selects index 1. The same shift applies to Taxtype and Buystatus.
                Me.ComboBuytype.SelectedIndex = (mySqldr.Item("Buytype") - 1)
                Me.TxtDateline.DateTime = mySqldr.Item("Dateline")
                Me.ComboTaxtype.SelectedIndex = (mySqldr.Item("Taxtype") - 1)
                Me.TxtTaxdoc.Text = mySqldr.Item("Taxdoc")
                Me.TxtTaxrate.Value = mySqldr.Item("Taxrate")
                Me.TxtTotalamount.Value = mySqldr.Item("Totalamount")
                Me.TxtReducepercent.Value = mySqldr.Item("Reducepercent")
                Me.TxtTotalreduce.Value = mySqldr.Item("Totalreduce")
                Me.TxtTotalall.Value = mySqldr.Item("Totalall")
                Me.TxtTotaltrade.Value = mySqldr.Item("Totaltrade")
                Me.TxtTotaltax.Value = mySqldr.Item("Totaltax")
                Me.TxtComments.Text = mySqldr.Item("Comments")
                Me.ComboBuystatus.SelectedIndex = (mySqldr.Item("Buystatus") - 1)

                ' The reader is closed here so the same connection is free for the adapter fills
                ' that follow.
                mySqldr.Close()                 'Close myExecuteReader for release resource

                'Read Recvdetail table and show it to Gridcontrol
                strSql = "Select * From Recvdetail Where Docno=" & docParam & " Order By Item "
                Select Case myModule.myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select
                ' Each adapter gets a new command object, so the Docno parameter must be added
                ' again every time.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                ' A new DataSet is made for each grid, so each grid binds to its own table.
                ds = New DataSet
                myAdapter.Fill(ds, "Recvdetail")
                GridControl.DataSource = ds.Tables("Recvdetail")

                'Read Recvpay table and show it to Gridcontrol
                strSql = "Select * From Recvpay Where Docno=" & docParam & " Order By Item"
                Select Case myModule.myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                ds = New DataSet
                myAdapter.Fill(ds, "Recvpay")
                GridControl1.DataSource = ds.Tables("Recvpay")

                'Read Recvrefer table 
                strSql = "Select * From Recvrefer Where Docno=" & docParam
                Select Case myModule.myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                ' Recvrefer rows are not bound to a grid. They are kept in the dsRecvrefer field,
                ' so they outlive this method.
                dsRecvrefer = New DataSet
                myAdapter.Fill(dsRecvrefer, "Recvrefer")
            End If

            ' This runs on both paths and covers the not-found case, where the reader is still
            ' open at this point.
            mySqldr.Close()  'Close myExecuteReader for release resource
            myConn.Close()   'Close myConn

        Catch ex As Exception
            ' The text in mErrorMsg is placed before the exception message.
            Call MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close() 'Close myConn
        End Try
    End Sub

    Private Sub TxtApcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtApcode.Leave
        ' Only a non-empty code triggers the lookup, so clearing the box leaves the supplier
        ' fields as they were.
        If Me.TxtApcode.Text.Length > 0 Then ShowApcode(Me.TxtApcode.Text)
    End Sub

    Private Sub BtnSeekAp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekAp.Click
        Dim objfrm As New Frm_seekapcode

        objfrm.Location = New Point(129, 101)
        objfrm.ShowDialog(Me)
        ' The dialog reports its choice through myFormParameterStrA, and an empty value skips the
        ' lookup.
        If myFormParameterStrA.Length > 0 Then ShowApcode(myFormParameterStrA)

    End Sub
End Class
