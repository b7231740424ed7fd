' Loads one service job, found by its document number, into the job form: header fields from
' Jobhead, five memo lines from Jobmemo, and five grids from Jobdetail, Jobperson, Jobstatus,
' Jobsubstatuscode and Jobdoclink. ShowDoc builds a connection matching myDatabasetype, calls
' SetJobCurrStatus for the job, then reopens the connection and runs each query through
' CreateDocnoCommand. CreateDocnoCommand supplies the document number as a parameter in the form
' each provider expects. The form-level myConn, myStrConn, mySqldr and myAdapter are shared across
' these steps, so each reader is closed before the next command runs on the same connection.
Imports System.Data
Imports System.Data.SqlClient

Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Grid

Imports DevExpress.XtraCharts
Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the job whose Docno equals SeekCode and switches the caption to edit
    ''' mode. Any exception along the way is shown in a message box and the connection is closed, so
    ''' controls filled before the failure keep their new values.
    ''' </summary>
    Private Sub ShowDoc(ByVal SeekCode As String)
        ' An empty code returns at once, before any connection is created.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If


        ' 0 selects OLE DB, 1 SQL Server and 2 MySQL; any other value leaves myConn as it was
        ' before the call. The same codes choose the adapter types below, so they must stay in
        ' step.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim myDs As DataSet
        Dim mySql As String = ""


        Try

            ' Closing first allows the connection string to be set, since it cannot be changed
            ' while the connection is open.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            '***** ทำสถานะใบงาน *****
            Call SetJobCurrStatus(myConn, myTr, SeekCode)

            ' The connection is closed and reopened after SetJobCurrStatus so the loading queries
            ' start from an open connection on myStrConn, whatever state that call left it in.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every later query runs only when this header query returns a row.
            mySql = "Select * From Jobhead Where Docno=@Docno "
            mySqldr = CreateDocnoCommand(mySql, SeekCode).ExecuteReader

            ' Read moves to the first row; HasRows then tells whether anything matched, and only
            ' that first row is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                ' Each column is assigned straight to a control, so a DBNull value in any of them
                ' raises an exception that the Catch block reports, leaving the remaining controls
                ' unchanged.
                TxtDocno.Text = mySqldr.Item("Docno")
                ' Stored codes start at 1 while combo indexes start at 0, so a Servicetype of 3
                ' selects index 2. The same shift applies to Warrantytype, Jobtype, Paytype,
                ' Joblevel and Taxtype.
                ComboServicetype.SelectedIndex = CInt(mySqldr.Item("Servicetype")) - 1
                TxtTimes.Text = mySqldr.Item("Times")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                TxtArtel.Text = mySqldr.Item("Artel")
                TxtArfax.Text = mySqldr.Item("Arfax")
                TxtArmobile.Text = mySqldr.Item("Armobile")
                TxtAremail.Text = mySqldr.Item("Aremail")
                TxtArwebsite.Text = mySqldr.Item("Arwebsite")
                TxtArtaxid.Text = mySqldr.Item("Artaxid")
                TxtArbranchcode.Text = mySqldr.Item("Arbranchcode")
                ' Text-style combos take the stored value itself rather than an index.
                ComboArpricetype.Text = mySqldr.Item("Arpricetype")
                TxtPdcode.Text = mySqldr.Item("Pdcode")
                TxtBrandcode.Text = mySqldr.Item("Brandcode")
                TxtPdclass.Text = mySqldr.Item("Pdclass")
                TxtMachineno.Text = mySqldr.Item("Machineno")
                TxtErrorcode.Text = mySqldr.Item("Errorcode")
                TxtErrdes1.Text = mySqldr.Item("Errdes1")
                TxtErrdes2.Text = mySqldr.Item("Errdes2")
                TxtErrdes3.Text = mySqldr.Item("Errdes3")
                TxtErrdes4.Text = mySqldr.Item("Errdes4")
                TxtAccessory1.Text = mySqldr.Item("Accessory1")
                TxtAccessory2.Text = mySqldr.Item("Accessory2")
                TxtMachineENV1.Text = mySqldr.Item("MachineENV1")
                TxtMachineENV2.Text = mySqldr.Item("MachineENV2")
                ComboWarrantytype.SelectedIndex = CInt(mySqldr.Item("Warrantytype")) - 1
                ComboPdtype.Text = mySqldr.Item("Pdtype")
                TxtWarrantycardno.Text = mySqldr.Item("Warrantycardno")
                TxtWarrantyexp.Text = mySqldr.Item("Warrantyexp")
                TxtTransferjobno.Text = mySqldr.Item("Transferjobno")
                ComboJobtype.SelectedIndex = CInt(mySqldr.Item("Jobtype")) - 1
                ComboPaytype.SelectedIndex = CInt(mySqldr.Item("Paytype")) - 1
                TxtMaxmoney.Value = mySqldr.Item("Maxmoney")
                TxtFinalday.DateTime = mySqldr.Item("Finalday")
                TxtFinalTime.Text = mySqldr.Item("FinalTime")
                ComboJoblevel.SelectedIndex = CInt(mySqldr.Item("Joblevel")) - 1
                TxtJobrecvcode.Text = mySqldr.Item("Jobrecvcode")
                TxtJobrecvname.Text = mySqldr.Item("Jobrecvname")
                ComboTaxtype.SelectedIndex = CInt(mySqldr.Item("Taxtype")) - 1
                TxtTaxrate.Value = mySqldr.Item("Taxrate")
                TxtTotalamount.Value = mySqldr.Item("Totalamount")
                TxtReducepercent.Value = mySqldr.Item("Reducepercent")
                TxtTotalreduce.Value = mySqldr.Item("Totalreduce")
                TxtTotalall.Value = mySqldr.Item("Totalall")
                TxtTotaltrade.Value = mySqldr.Item("Totaltrade")
                TxtTotaltax.Value = mySqldr.Item("Totaltax")
                TxtComments.Text = mySqldr.Item("Comments")
                TxtCurrstatus.Text = mySqldr.Item("Currstatus")
                ComboServicevoice.Text = mySqldr.Item("Servicevoice")
                ' The header reader is closed before the memo query, because SqlClient without
                ' MARS and MySQL reject a new command while a reader is open on the connection.
                mySqldr.Close()

                ' Only the first memo row for the job is read.
                mySql = "Select * From Jobmemo Where Docno=@Docno"
                mySqldr = CreateDocnoCommand(mySql, SeekCode).ExecuteReader

                mySqldr.Read()
                ' A job with no memo row clears the memo boxes.
                If mySqldr.HasRows = True Then
                    TxtJobmemo1.Text = mySqldr.Item("Jobmemo1")
                    TxtJobmemo2.Text = mySqldr.Item("Jobmemo2")
                    TxtJobmemo3.Text = mySqldr.Item("Jobmemo3")
                    TxtJobmemo4.Text = mySqldr.Item("Jobmemo4")
                    TxtJobmemo5.Text = mySqldr.Item("Jobmemo5")
                Else
                    TxtJobmemo1.Text = ""
                    TxtJobmemo2.Text = ""
                    TxtJobmemo3.Text = ""
                    TxtJobmemo4.Text = ""
                    TxtJobmemo5.Text = ""
                End If
                mySqldr.Close()

                ' Order By Item fixes the grid's row order. The grid queries below sort the same
                ' way, by person code, by day then time, or by link item.
                mySql = "Select * From Jobdetail Where Docno=@Docno Order By Item "

                ' The adapter type matches the connection chosen at the top, and its SelectCommand
                ' comes from CreateDocnoCommand so the parameter form fits that provider.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                End Select

                'รายการจ่าย
                myDs = New DataSet
                ' Fill runs on the already open connection and names the table so the grid can
                ' bind to it by that name.
                myAdapter.Fill(myDs, "Jobdetail")
                GridControl.DataSource = myDs.Tables("Jobdetail")

                'ส่งคนปฏิบัติงาน
                mySql = "Select * From Jobperson Where Docno=@Docno Order By Personcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                End Select

                ' A fresh DataSet per grid keeps each grid bound to its own table, unaffected by
                ' the loads that follow.
                myDs = New DataSet
                myAdapter.Fill(myDs, "Jobperson")
                GridControlPerson.DataSource = myDs.Tables("Jobperson")

                mySql = "Select * From Jobstatus Where Docno=@Docno Order By Jobday,Jobtime"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                End Select


                myDs = New DataSet
                myAdapter.Fill(myDs, "Jobstatus")
                GridControlStatus.DataSource = myDs.Tables("Jobstatus")


                ' Sub-status rows sort by their own day and time columns, not those of Jobstatus.
                mySql = "Select * From Jobsubstatuscode Where Docno=@Docno Order By Substatusday,Substatustime"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                End Select


                myDs = New DataSet
                myAdapter.Fill(myDs, "Jobsubstatuscode")
                GridControlSubstatus.DataSource = myDs.Tables("Jobsubstatuscode")

                '******Doclink
                mySql = "Select * From Jobdoclink Where Docno=@Docno Order By Joblinkitem"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = CreateDocnoCommand(mySql, SeekCode)
                End Select


                myDs = New DataSet
                myAdapter.Fill(myDs, "Jobdoclink")
                GridControlDoclink.DataSource = myDs.Tables("Jobdoclink")

                ' CalTaxPaytype runs only after every header field and grid is filled, so it works
                ' from the values just loaded.
                CalTaxPaytype()

                myConn.Close()
            Else
                ' With no matching header, the reader and connection are closed and the form keeps
                ' what it showed before, caption included.
                mySqldr.Close()
                myConn.Close()
            End If

        Catch ex As Exception
            ' mErrorMsg prefixes the exception text. The close that follows runs even when the
            ' failure came mid-load.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try


    End Sub

    Private Function CreateDocnoCommand(ByVal sql As String, ByVal docno As String) As IDbCommand
        Dim cmd As IDbCommand
        Select Case myDatabasetype
            Case 0
                ' OLE DB binds parameters by position with ? marks, so @Docno in the text is
                ' replaced; Where Docno=@Docno becomes Where Docno=?. Each query here uses the
                ' placeholder once, matching the single parameter added below.
                cmd = New OleDb.OleDbCommand(sql.Replace("@Docno", "?"), myConn)
            Case 1
                cmd = New SqlClient.SqlCommand(sql, myConn)
            ' Case Else makes MySQL the fallback for any type other than 0 and 1, whereas ShowDoc
            ' creates no new connection for such values.
            Case Else
                cmd = New MySql.Data.MySqlClient.MySqlCommand(sql, myConn)
        End Select
        Dim prm As IDbDataParameter = cmd.CreateParameter()
        ' The name is kept for OLE DB too, where position decides the binding; SqlClient and MySQL
        ' match it to @Docno in the text.
        prm.ParameterName = "@Docno"
        prm.Value = docno
        cmd.Parameters.Add(prm)
        ' ShowDoc executes the returned command or hands it to an adapter while myConn is open.
        Return cmd
    End Function

End Class
