' Loads one stock code into this form for editing, through whichever provider (OleDb for Access,
' SQL Server or MySQL) myDatabasetype selects. One connection is opened and reused for every
' query. The main Stcodemain row is read first, and its group, product, location and brand codes
' are kept before that reader closes. Those codes then drive four lookups that fill the combos
' with "code = description" text. Finally, three detail tables are loaded into grids through data
' adapters, all filtered by the same stock code.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing

Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty SeekCode returns before any database work, leaving the controls untouched;
    ''' KeyPreview is still switched on first.
    ''' </summary>
    Private Sub ShowStcode(ByVal SeekCode As String)
        KeyPreview = True
        If SeekCode.Length = 0 Then
            Exit Sub
        End If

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

        Dim mySQL As String = ""
        ' OleDb binds parameters by position and needs "?" in the SQL, while SqlClient and MySql
        ' bind by name. The same string therefore serves as both the SQL placeholder and the
        ' parameter name in every query below.
        Dim myParam As String = If(myDatabasetype = DatabaseType.Access, "?", "@SeekCode")

        Try

            With myConn
                ' A connection string cannot be changed on an open connection, so any open
                ' connection is closed before it is reassigned and reopened.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From Stcodemain Where Stcode=" & myParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(myParam, SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Read is called once, so only the first matching row is used. HasRows then decides
            ' between filling the form and doing nothing.
            mySqldr.Read()

            Dim mySTGROUPcode As String = ""
            Dim myPDcode As String = ""
            Dim myBRANDcode As String = ""
            Dim myLOCATIONcode As String = ""

            ' When no row matches, no control is changed and execution drops to the closing steps
            ' at the end.
            If mySqldr.HasRows = True Then
                Text = SetMode(mFormtext, "Edit")
                TxtStcode.Text = mySqldr.Item("Stcode")
                ' When mySetbarcode is "Y", the barcode box shows the stock code itself instead of
                ' the stored Stbarcode column.
                If mySetbarcode = "Y" Then
                    TxtStbarcode.Text = mySqldr.Item("Stcode")
                Else
                    TxtStbarcode.Text = mySqldr.Item("Stbarcode")
                End If

                TxtStdes.Text = mySqldr.Item("Stdes")
                TxtStname.Text = mySqldr.Item("Stname")
                ' The related codes go into locals because the reader is closed before the lookups
                ' run, and its values cannot be read afterwards.
                mySTGROUPcode = mySqldr.Item("Stgroupcode")
                myPDcode = mySqldr.Item("Pdcode")
                TxtMinquan.Value = mySqldr.Item("Minquan")
                TxtMaxquan.Value = mySqldr.Item("Maxquan")
                ComboCuttype.Text = mySqldr.Item("Cuttype")
                ' Costtype is stored starting at 1 and the combo index starts at 0, so a stored 2
                ' selects the second item (index 1). Streducetype, further down, is used as the
                ' index unchanged.
                ComboCosttype.SelectedIndex = CInt(mySqldr.Item("Costtype")) - 1
                TxtStdcost.Value = mySqldr.Item("Stdcost")
                TxtStquan.Value = mySqldr.Item("Stquan")
                TxtStcount.Text = mySqldr.Item("Stcount")
                myLOCATIONcode = mySqldr.Item("Locationmain")
                ComboStreducetype.SelectedIndex = mySqldr.Item("Streducetype")
                TxtStreduce.Value = mySqldr.Item("Streduce")
                myBRANDcode = mySqldr.Item("Brandcode")
                TxtStcolor.Text = mySqldr.Item("Stcolor")
                TxtStclass.Text = mySqldr.Item("Stclass")
                TxtStmodel.Text = mySqldr.Item("Stmodel")
                TxtStsize.Text = mySqldr.Item("Stsize")
                ComboSNtype.Text = mySqldr.Item("SNtype")
                TxtStcomments.Text = mySqldr.Item("Stcomments")
                ComboSttype.SelectedIndex = CInt(mySqldr.Item("Sttype")) - 1

                ' A NULL picture clears the image box; otherwise the same bytes go into both
                ' mImmages and mBitConvert, and ConvertToImage turns them into the displayed
                ' image.
                If Not IsDBNull(mySqldr.Item("Stpicture")) Then
                    mImmages = mySqldr.Item("Stpicture")
                    mBitConvert = mySqldr.Item("Stpicture")
                    Stpicture.Image = ConvertToImage(mImmages)
                Else
                    Stpicture.Image = Nothing
                End If

                ' The reader must be closed before the same command and connection run the next
                ' query, since each lookup opens a new reader on them.
                mySqldr.Close()



                mySQL = "Select * From Stgroupcode Where Stgroupcode=" & myParam & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(myParam, mySTGROUPcode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    ' This builds the display text; for example, code A01 with description Tools
                    ' shows as "A01 = Tools". If no lookup row exists, the combo keeps whatever
                    ' text it already had.
                    ComboStgroupcode.Text = mySqldr.Item("Stgroupcode") & " = " & mySqldr.Item("Stgroupdes")
                End If
                mySqldr.Close()


                mySQL = "Select * From Pdcode Where Pdcode=" & myParam & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(myParam, myPDcode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    ComboPdcode.Text = mySqldr.Item("Pdcode") & " = " & mySqldr.Item("Pddes")
                End If
                mySqldr.Close()

                mySQL = "Select * From Locationcode Where Locationcode=" & myParam & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(myParam, myLOCATIONcode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    ComboLocationmain.Text = mySqldr.Item("Locationcode") & " = " & mySqldr.Item("Locationdes")
                End If
                mySqldr.Close()

                mySQL = "Select * From Brandcode Where Brandcode=" & myParam & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(myParam, myBRANDcode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    ComboBrandcode.Text = mySqldr.Item("Brandcode") & " = " & mySqldr.Item("Branddes")
                End If
                mySqldr.Close()

                ' Each detail query gets a new provider-specific adapter and command, so the one
                ' parameter is added straight to that fresh command. Fill runs on the already open
                ' connection and leaves it open for the queries that follow.
                mySQL = "Select * From Stcodecount Where Stcode=" & myParam & " Order By Stitem"
                Select Case myDatabasetype
                    Case DatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case DatabaseType.SqlServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case DatabaseType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(myParam, SeekCode)

                ' Each grid is bound to the table of its own new DataSet, so reloading one grid
                ' does not replace the data behind the others.
                Dim myDS As New DataSet
                myAdapter.Fill(myDS, "Stcodecount")
                GridControl.DataSource = myDS.Tables("Stcodecount")


                mySQL = "Select * From Stcodelocation Where Stcode=" & myParam & " Order By Locationcode"
                Select Case myDatabasetype
                    Case DatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case DatabaseType.SqlServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case DatabaseType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(myParam, SeekCode)

                myDS = New DataSet
                myAdapter.Fill(myDS, "Stcodelocation")
                GridControlLocation.DataSource = myDS.Tables("Stcodelocation")


                ' Serial numbers are grouped by location and then sorted by SN within each
                ' location.
                mySQL = "Select * From StcodeSN Where Stcode=" & myParam & " Order By Locationcode,SN"
                Select Case myDatabasetype
                    Case DatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                    Case DatabaseType.SqlServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    Case DatabaseType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(myParam, SeekCode)

                myDS = New DataSet
                myAdapter.Fill(myDS, "StcodeSN")
                GridControlSN.DataSource = myDS.Tables("StcodeSN")

            End If

            ' On the found path the reader is already closed here. On the not-found path, this
            ' line closes the Stcodemain reader. Either way the connection is closed once loading
            ' ends.
            mySqldr.Close()
            myConn.Close()


        Catch ex As Exception
            ' Any failure, including a column value that cannot be assigned to its control, shows
            ' mErrorMsg followed by the exception text. Controls filled before the failure keep
            ' their new values.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

End Class
