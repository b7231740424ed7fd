' Loads the numbering settings from the Docno table into this form. Each document or code kind has
' a reference prefix, shown in a text box, and a running number, shown in a value control.
' ShowDocno picks a connection and command matching the configured database type and opens the
' connection with the shared connection string. It then reads the table through the shared reader,
' fills the controls from the first row, and closes the connection whether or not the load
' succeeds.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_docno
    Inherits System.Windows.Forms.Form

    Private Sub ShowDocno()
        ' The provider classes differ only in type, so the rest of the method works through the
        ' shared connection and command variables without knowing which database is in use.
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
        Dim mySql As String = ""
        Dim myOleDbdr As OleDbDataReader
        Dim mysqlDbdr As SqlDataReader
        Dim mymySqlDbdr As MySqlDataReader
        Try
            With myConn
                ' A still-open connection is closed first because ConnectionString can only be
                ' changed while the connection is closed.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' No WHERE clause is used; the table is expected to hold one row of settings, and any
            ' further rows are ignored.
            mySql = "Select * From Docno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row. On an empty table HasRows is False, so every control
            ' keeps its current value and no error is raised.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Each ref/run pair maps a column pair to a control pair with the same stem, for
                ' example the Ardocref and Ardocrun columns to TxtArdocref and TxtArdocrun. A new
                ' document kind needs a column pair, a control pair and a pair of lines here.
                TxtArdocref.Text = mySqldr("Ardocref")
                ' The column value arrives as an Object and is converted on assignment. A NULL or
                ' non-numeric value throws, which jumps to the Catch and leaves the controls after
                ' that point unfilled.
                TxtArdocrun.Value = mySqldr("Ardocrun")

                TxtApdocref.Text = mySqldr("Apdocref")
                TxtApdocrun.Value = mySqldr("Apdocrun")

                TxtStcoderef.Text = mySqldr("Stcoderef")
                TxtStcoderun.Value = mySqldr("Stcoderun")

                TxtPersoncoderef.Text = mySqldr("Personcoderef")
                TxtPersoncoderun.Value = mySqldr("Personcoderun")

                TxtSaledocref.Text = mySqldr("Saledocref")
                TxtSaledocrun.Value = mySqldr("Saledocrun")

                TxtTempdocref.Text = mySqldr("Tempdocref")
                TxtTempdocrun.Value = mySqldr("Tempdocrun")

                TxtTaxdocref.Text = mySqldr("Taxdocref")
                TxtTaxdocrun.Value = mySqldr("Taxdocrun")

                TxtServicedocref.Text = mySqldr("Servicedocref")
                TxtServicedocrun.Value = mySqldr("Servicedocrun")

                TxtServicetempdocref.Text = mySqldr("Servicetempdocref")
                TxtServicetempdocrun.Value = mySqldr("Servicetempdocrun")

                TxtServicetaxdocref.Text = mySqldr("Servicetaxdocref")
                TxtServicetaxdocrun.Value = mySqldr("Servicetaxdocrun")

                TxtJobnodocref.Text = mySqldr("Jobnodocref")
                TxtJobnodocrun.Value = mySqldr("Jobnodocrun")

                TxtPresaledocref.Text = mySqldr("Presaledocref")
                TxtPresaledocrun.Value = mySqldr("Presaledocrun")

                TxtRecvdocref.Text = mySqldr("Recvdocref")
                TxtRecvdocrun.Value = mySqldr("Recvdocrun")

                TxtPodocref.Text = mySqldr("Podocref")
                TxtPodocrun.Value = mySqldr("Podocrun")

                TxtOpendocref.Text = mySqldr("Opendocref")
                TxtOpendocrun.Value = mySqldr("Opendocrun")

                TxtAnalysisdocref.Text = mySqldr("Analysisdocref")
                TxtAnalysisdocrun.Value = mySqldr("Analysisdocrun")

                TxtCanceljobdocref.Text = mySqldr("Canceljobdocref")
                TxtCanceljobdocrun.Value = mySqldr("Canceljobdocrun")

                TxtAdjustdocref.Text = mySqldr("Adjustdocref")
                TxtAdjustdocrun.Value = mySqldr("Adjustdocrun")

                TxtCamedocref.Text = mySqldr("Camedocref")
                TxtCamedocrun.Value = mySqldr("Camedocrun")

                TxtCamebackdocref.Text = mySqldr("Camebackdocref")
                TxtCamebackdocrun.Value = mySqldr("Camebackdocrun")

                TxtToolcoderef.Text = mySqldr("Toolcoderef")
                TxtToolcoderun.Value = mySqldr("Toolcoderun")

                TxtRecvtooldocref.Text = mySqldr("Recvtooldocref")
                TxtRecvtooldocrun.Value = mySqldr("Recvtooldocrun")

                TxtOpentooldocref.Text = mySqldr("Opentooldocref")
                TxtOpentooldocrun.Value = mySqldr("Opentooldocrun")

                TxtReturntooldocref.Text = mySqldr("Returntooldocref")
                TxtReturntooldocrun.Value = mySqldr("Returntooldocrun")

                TxtCalldocref.Text = mySqldr("Calldocref")
                TxtCalldocrun.Value = mySqldr("Calldocrun")

                TxtEAdocref.Text = mySqldr("EAdocref")
                TxtEAdocrun.Value = mySqldr("EAdocrun")

                TxtPDdocref.Text = mySqldr("PDdocref")
                TxtPDdocrun.Value = mySqldr("PDdocrun")

                TxtRCdocref.Text = mySqldr("RCdocref")
                TxtRCdocrun.Value = mySqldr("RCdocrun")

                TxtCardnoref.Text = mySqldr("Cardnoref")
                TxtCardnorun.Value = mySqldr("Cardnorun")

            End If
            ' Closing the connection also ends the open reader, so no separate reader close is
            ' done.
            myConn.Close()
        Catch ex As Exception
            ' The message is mErrorMsg followed by the exception text. The connection is closed
            ' afterwards so a failed load does not leave it open for the next caller.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                             MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
End Class
