' Looks up the stock location of the item on the grid's focused row and writes the location,
' layer, box, channel and, for serial-tracked items, the first active serial number back into that
' row. Both lookup routines build a new connection and command for the provider chosen by
' myDatabasetype, add their parameters through AddSqlParam, and share the form-level myConn, myCmd
' and mySqldr. When no matching location or no active serial is found, all five cells are blanked.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

#Region "Locationcode"
    Private Function AddSqlParam(ByVal name As String, ByVal value As Object) As String
        ' Nothing becomes an empty string so the parameter always carries a value.
        If value Is Nothing Then value = ""
        Dim prm As Object = myCmd.CreateParameter()
        prm.ParameterName = "@" & name
        prm.Value = value
        myCmd.Parameters.Add(prm)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & name
    End Function

    ''' <summary>
    ''' Finds the location row that matches the stock code, location code, layer, box and channel
    ''' exactly.
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String, ByVal Seeklayer As String, ByVal Seekbox As String, ByVal Seekchannel As String)
        mChkLoop = False

        ' This exit happens before the Try, so Finally does not run and mChkLoop stays False for
        ' an empty SeekCode.
        If SeekCode.Length = 0 Then Exit Sub

        Dim ds As DataSet
        Dim Stcode, sql As String
        Dim odbdr As OleDbDataReader
        Dim drsql As SqlDataReader
        Dim drMySql As MySqlDataReader
        Dim ex As Exception
        Dim index As Integer

        ' Any value other than 0, 1 or 2 leaves myConn and myCmd as they were.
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
        sql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The stock code comes from the focused row, not from a parameter.
            Stcode = GridView.GetFocusedRowCellValue("Stcode")
            ' Stale parameters would shift positional OleDb bindings, so the list is emptied
            ' before each query.
            myCmd.Parameters.Clear()
            ' Parameters are added in the same order as the placeholders: Stcode, Locationcode,
            ' Stlayer, Stbox, Stchannel.
            sql = "Select * From View_stlocation  Where Stcode =" & AddSqlParam("Stcode", Stcode) & " "
            sql = sql & "And Locationcode =" & AddSqlParam("Locationcode", SeekCode) & " And Stlayer=" & AddSqlParam("Stlayer", Seeklayer) & " And Stbox=" & AddSqlParam("Stbox", Seekbox) & " And "
            sql = sql & "Stchannel=" & AddSqlParam("Stchannel", Seekchannel)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With

            ' Only the first returned row is used. HasRows then tells a match from an empty
            ' result.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("StLayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("StBox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("StChannel"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")

                ' The serial lookup runs only when the location row's SNtype is "Y". Otherwise the
                ' cells keep the location values with an empty SN.
                If mySqldr.Item("SNtype") = "Y" Then
                    myCmd.Parameters.Clear()
                    sql = "Select  *  From View_stsn  WHERE  "
                    ' The Stcode and Locationcode values are read from the still-open first
                    ' reader. This is why it is closed only at 80, just before the second
                    ' ExecuteReader runs on the same connection.
                    sql = sql & " Stcode=" & AddSqlParam("SNStcode", mySqldr.Item("Stcode")) & " "
                    sql = sql & " And Locationcode=" & AddSqlParam("SNLocationcode", mySqldr.Item("Locationcode")) & "  And SNlayer=" & AddSqlParam("SNlayer", Seeklayer) & " And SNbox=" & AddSqlParam("SNbox", Seekbox) & " And "
                    sql = sql & "SNChannel=" & AddSqlParam("SNChannel", Seekchannel)
                    ' Only serials with status 'Y' qualify. Ordering by SN makes the first row
                    ' read the lowest such serial.
                    sql = sql & " And SNStatus='Y'"
                    sql = sql & " Order by SN"
                    mySqldr.Close()
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                    Else
                        ' If no active serial is found, the location cells are cleared as well, so
                        ' the row never shows a location without a serial.
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")

                    End If

                End If
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            End If

            ' This closes whichever reader is current: the location reader, or the serial reader
            ' if SNtype was "Y".
            mySqldr.Close()

            myConn.Close()

        Catch ex
            ' The error text is prefixed with mErrorMsg. Execution continues to Finally after the
            ' message.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' This re-enables mChkLoop after every path that entered the Try, whether it succeeded
            ' or failed.
            mChkLoop = True

        End Try

    End Sub


    ''' <summary>
    ''' Resolves a location from the location code alone and takes its first layer, box and channel.
    ''' The lookup uses only the stock code and location code.
    ''' </summary>
    Private Sub ShowLocationfirst(ByVal SeekCode As String)
        mChkLoop = False

        ' As in ShowLocationcode, an empty code returns with mChkLoop still False.
        If SeekCode.Length = 0 Then Exit Sub

        Dim ds As DataSet
        Dim Stcode, sql As String
        Dim odbdr As OleDbDataReader
        Dim drsql As SqlDataReader
        Dim drMySql As MySqlDataReader
        Dim ex As Exception
        Dim index As Integer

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
        sql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Stcode = GridView.GetFocusedRowCellValue("Stcode")
            myCmd.Parameters.Clear()
            ' With only Stcode and Locationcode as filters, several rows can match. There is no
            ' ORDER BY, so the row whose layer, box and channel are shown depends on the
            ' database's return order.
            sql = "Select * From View_stlocation  Where Stcode =" & AddSqlParam("Stcode", Stcode) & " "
            sql = sql & "And Locationcode =" & AddSqlParam("Locationcode", SeekCode) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("StLayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("StBox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("StChannel"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")

                If mySqldr.Item("SNtype") = "Y" Then
                    myCmd.Parameters.Clear()
                    sql = "Select  *  From View_stsn  WHERE  "
                    ' The serial search is not narrowed by layer, box or channel. The lowest
                    ' active SN anywhere in the location is written, and it may belong to another
                    ' slot than the layer, box and channel shown.
                    sql = sql & " Stcode=" & AddSqlParam("SNStcode", mySqldr.Item("Stcode")) & " "
                    sql = sql & " And Locationcode=" & AddSqlParam("SNLocationcode", mySqldr.Item("Locationcode")) & " "
                    sql = sql & " And SNStatus='Y'"
                    sql = sql & " Order by SN"
                    mySqldr.Close()
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                    Else
                        ' With no active serial in the location, every location cell is blanked.
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")

                    End If

                End If
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            End If

            ' Closing the reader before the connection releases the connection for the next
            ' lookup, which creates a new one anyway.
            mySqldr.Close()

            myConn.Close()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True

        End Try

    End Sub
#End Region

End Class
