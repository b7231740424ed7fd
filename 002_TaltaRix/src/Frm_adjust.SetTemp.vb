' Builds the adjustment detail grid for the person in TxtPersoncode from that person's open stock
' records, working out a remaining quantity and a unit cost for each one. SetTemp picks
' connection, command and adapter classes by myDatabasetype. It loads an Adjustdetail table to use
' as the row layout, then reads View_open and runs extra lookups for each record through the
' shared myConn, myCmd and mySqldr fields. AddCmdParameter adds parameters to myCmd, so it only
' runs after myCmd's text is set and its parameters are cleared. The filled table is bound to
' GridControl, and the grid's cost summary is copied into TxtTotalcost.
Imports DevExpress.XtraEditors.Controls
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
Partial Public Class Frm_adjust
    Inherits System.Windows.Forms.Form

#Region "Tempreture"
    Private Sub SetTemp()
        ' mChkLoop stays False while loading and becomes True only when the whole pass succeeds,
        ' so an exception leaves it False.
        mChkLoop = False
        '-------mySet Connectionstring-----
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        '----Set Grid ดึงข้อมูลมาอ้าง
        Dim mySq As String = ""
        Dim myTotal As Decimal = 0.0
        ' The table from this query is the target for the new rows added below; any rows that do
        ' match 'Blank' stay in the grid alongside them.
        mySq = "Select * From Adjustdetail Where Docno='Blank'"
        Try
            With myConn
                ' The connection is closed before ConnectionString is reassigned, because the
                ' string cannot be changed while the connection is open. The same close, set and
                ' open sequence is repeated before every later command.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select myDatabasetype
                Case DatabaseType.Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySq, myConn)
                Case DatabaseType.SqlServer
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySq, myConn)
                Case DatabaseType.MySql
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySq, myConn)
            End Select
            Dim myDs1 As DataSet = New DataSet
            Dim myDt1 As DataTable
            myDs1.Clear()
            myAdapter.Fill(myDs1, "Adjustdetail")
            myDt1 = myDs1.Tables("Adjustdetail")
            ' Only records with Keeptype '1' and Stockstatus 'Y' for the entered person code are
            ' read, and each one becomes one new grid row.
            mySq = "Select * From View_open Where Keeptype='1' "
            mySq = mySq & " And Stockstatus='Y' And Personcode=@Personcode "
            '------------------------------------------------------
            Select myDatabasetype
                Case DatabaseType.Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySq, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                Case DatabaseType.SqlServer
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySq, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                Case DatabaseType.MySql
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySq, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
            End Select
            Dim myDs As DataSet = New DataSet
            Dim myDt As DataTable
            myDs.Clear()
            myAdapter.Fill(myDs, "View_open")
            myDt = myDs.Tables("View_open")
            '-----------------------------------------------------------
            Dim myrow As DataRow
            Dim myQuan As Decimal
            Dim myCost As Decimal
            Dim mystcut As Decimal
            Dim mycosttype As String
            Dim mycuttype As String
            Dim mystcode As String
            Dim mystitem As Integer
            '------------------------
            For Ro = 0 To myDt.Rows.Count - 1
                myrow = myDt1.NewRow
                ' Item numbers start at 1 and follow the order in which View_open returned the
                ' rows.
                myrow("Item") = Ro + 1
                myrow("Refdoc") = myDt.Rows(Ro).Item("Docno")
                myrow("RefID") = myDt.Rows(Ro).Item("Item")
                ' Every generated row gets the fixed cause code "RP", whatever the source record
                ' holds.
                myrow("Causecode") = "RP"
                myrow("JobNo") = myDt.Rows(Ro).Item("JobNo")
                myrow("Stcode") = myDt.Rows(Ro).Item("Stcode")
                myrow("Stdes") = myDt.Rows(Ro).Item("Stdes")
                myrow("Stitem") = myDt.Rows(Ro).Item("Stitem")
                myrow("Stcount") = myDt.Rows(Ro).Item("Stcount")
                myrow("Locationmain") = myDt.Rows(Ro).Item("Locationmain")
                myrow("Stcut") = myDt.Rows(Ro).Item("Stcut")
                myrow("Layer") = myDt.Rows(Ro).Item("Layer")
                myrow("Box") = myDt.Rows(Ro).Item("Box")
                myrow("Channel") = myDt.Rows(Ro).Item("Channel")
                myrow("Cuttype") = myDt.Rows(Ro).Item("Cuttype")
                myrow("Costtype") = myDt.Rows(Ro).Item("Costtype")
                myrow("SNtype") = myDt.Rows(Ro).Item("SNtype")
                myrow("SN") = myDt.Rows(Ro).Item("SN")
                '--------------------------------------------
                mySq = "Select  Sum(Quan) As Quans  From Adjustdetail " & " Where Refdoc=@Refdoc "
                mySq = mySq & " And Stcode=@Stcode "
                mySq = mySq & " And Locationmain=@Locationmain "
                mySq = mySq & " And Layer=@Layer "
                mySq = mySq & " And Box=@Box "
                mySq = mySq & " And Channel=@Channel "
                mySq = mySq & " And RefID=@RefID "
                '------------------------------------------------------------
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySq
                    .Connection = myConn
                    .Parameters.Clear()
                End With
                ' These parameters are added in the same order as their placeholders in mySq,
                ' because an OleDb command matches parameters by position, not by name.
                AddCmdParameter("@Refdoc", myDt.Rows(Ro).Item("Docno"))
                AddCmdParameter("@Stcode", myDt.Rows(Ro).Item("Stcode"))
                AddCmdParameter("@Locationmain", myDt.Rows(Ro).Item("Locationmain"))
                AddCmdParameter("@Layer", myDt.Rows(Ro).Item("Layer"))
                AddCmdParameter("@Box", myDt.Rows(Ro).Item("Box"))
                AddCmdParameter("@Channel", myDt.Rows(Ro).Item("Channel"))
                AddCmdParameter("@RefID", myDt.Rows(Ro).Item("Item"))
                mySqldr = myCmd.ExecuteReader
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    If Not IsDBNull(mySqldr.Item("Quans")) Then
                        myTotal = mySqldr.Item("Quans")
                    End If
                End If
                mySqldr.Close()
                ' The remaining quantity is the stored quantity minus what has already been added.
                ' For example, Quan 10 and Addquan 4 give 6. A null in either column throws here,
                ' and the outer Catch then stops the entire load.
                myQuan = myDt.Rows(Ro).Item("Quan") - myDt.Rows(Ro).Item("Addquan")
                myrow("Quan") = myQuan
                ' Addquan is the remaining quantity scaled by Stcut. For example, Stcut 12 and
                ' myQuan 6 give 72.
                myrow("Addquan") = myDt.Rows(Ro).Item("Stcut") * myQuan
                '-----------------------------------
                myCost = 0
                mystcut = myDt.Rows(Ro).Item("Stcut")
                ' A cost is only looked up when some quantity remains. Zero or negative quantities
                ' get cost 0.
                If myQuan > 0 Then
                    mystcode = myDt.Rows(Ro).Item("Stcode")
                    mystitem = myDt.Rows(Ro).Item("Stitem")
                    mycosttype = myDt.Rows(Ro).Item("Costtype")
                    mycuttype = myDt.Rows(Ro).Item("Cuttype")

                    ' For Costtype "1", the unit cost is the standard cost from View_stcount for
                    ' this Stcode and Stitem, times Stcut. For example, Stdcost 2.5 and Stcut 12
                    ' give 30. If no row is found the cost stays 0, and a null Stdcost fails the
                    ' multiplication and is caught as 0.
                    If mycosttype = "1" Then
                        '-----------
                        mySq = "Select  *  From View_stcount  Where Stcode=@Stcode"
                        mySq = mySq & " And Stitem=@Stitem"
                        '---------------------------------------------------
                        With myConn
                            If .State = ConnectionState.Open Then .Close()
                            .ConnectionString = myStrConn
                            .Open()
                        End With
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySq
                            .Connection = myConn
                            .Parameters.Clear()
                        End With
                        AddCmdParameter("@Stcode", mystcode)
                        AddCmdParameter("@Stitem", mystitem)
                        mySqldr = myCmd.ExecuteReader
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            Try
                                myCost = mystcut * mySqldr.Item("Stdcost")
                            Catch
                                myCost = 0
                            End Try
                        End If
                        mySqldr.Close()
                        '----------------------------------
                    End If
                    ' For Costtype "2", the cost is the average receipt cost: total Amount over
                    ' total Addquan for this Stcode, between myDatebegin and now, excluding
                    ' Buystatus '3'. The date bounds go into the text through SeekDate instead of
                    ' as parameters.
                    If mycosttype = "2" Then
                        mySq = "Select (Sum(Amount)/Sum(Addquan) ) as Costs " & " From View_recv Where Stcode=@Stcode"
                        mySq = mySq & " And Days Between " & SeekDate(myDatebegin) & " And " & SeekDate(Date.Now)
                        mySq = mySq & " And Buystatus<>'3' "
                        '----------------------------------------------------------
                        With myConn
                            If .State = ConnectionState.Open Then .Close()
                            .ConnectionString = myStrConn
                            .Open()
                        End With
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySq
                            .Connection = myConn
                            .Parameters.Clear()
                        End With
                        AddCmdParameter("@Stcode", mystcode)
                        mySqldr = myCmd.ExecuteReader
                        mySqldr.Read()
                        ' An aggregate query returns a row even when nothing matches, and Costs is
                        ' then null. Multiplying by that null throws, and the Catch turns it into
                        ' cost 0.
                        If mySqldr.HasRows = True Then
                            Try
                                myCost = mystcut * mySqldr.Item("Costs")
                            Catch
                                myCost = 0
                            End Try
                        End If
                        mySqldr.Close()
                        '----------------------------
                    End If
                    ' Costtype "3", and any code other than "1" or "2", leaves the cost at 0.
                    If mycosttype = "3" Then
                        myCost = 0
                    End If
                    '------------------------------------
                Else
                    myCost = 0
                End If
                myrow("Cost") = myCost
                myrow("Price") = myDt.Rows(Ro).Item("Price")
                '-------------------------------------
                myrow("Sumcost") = myCost * myQuan
                ' The line price uses the record's Price times the same remaining quantity.
                myrow("Sumprice") = myDt.Rows(Ro).Item("Price") * myQuan
                myDt1.Rows.Add(myrow)
            Next
            myConn.Close()
            ' The grid is only rebound after every row has been built, so a failure partway
            ' through leaves the previous data source in place.
            GridControl.DataSource = (myDs1.Tables("Adjustdetail"))
            ' The footer summary is recalculated first, so that Sumcost's SummaryValue reflects
            ' the newly bound rows before it is copied into TxtTotalcost.
            GridView.UpdateTotalSummary()
            TxtTotalcost.Value = Sumcost.SummaryItem.SummaryValue
            mChkLoop = True
        Catch ex As Exception
            ' Any database or conversion error ends the whole load here with a warning. Rows built
            ' so far are not shown, and mChkLoop stays False.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Parameters are created with the current command's own CreateParameter, so the same helper
    ''' works for the OleDb, SQL Server and MySQL commands. Each call appends to myCmd.Parameters,
    ''' so the order of calls is the parameter order.
    ''' </summary>
    Private Sub AddCmdParameter(ByVal pName As String, ByVal pValue As Object)
        Dim myParam As IDbDataParameter = myCmd.CreateParameter()
        myParam.ParameterName = pName
        myParam.Value = pValue
        myCmd.Parameters.Add(myParam)
    End Sub

#End Region
End Class
