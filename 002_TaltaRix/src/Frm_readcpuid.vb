' Windows form that reads hardware identifiers through WMI and the network interface list, and
' separately tests a database connection described in a text file beside the executable. The CPU
' button fills boxes with a shortened processor ID, clock and core count, memory size, a masked
' form of the first Ethernet MAC address and the baseboard serial. The MAC button lists up to ten
' interfaces with their masked form from ShowMacaddress. The company button parses
' DatabaseOption.txt into the shared myDatabasetype and myStrConn fields, test-opens the
' connection and then calls ShowCompany, which relies on those fields being set first.
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Management
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_readcpuid

    ''' <summary>
    ''' Declared without a type, so they are Object and late-bound; one code path can then drive
    ''' OleDb, SqlClient or MySQL connections, commands and readers.
    ''' </summary>
    Dim myConn, myCmd, mySqldr, myAdapter
    ''' <summary>
    ''' 0 selects Access through Jet OLEDB, 1 SQL Server, 2 MySQL; set from the first line of
    ''' DatabaseOption.txt and read again by ShowCompany.
    ''' </summary>
    Dim myDatabasetype As Integer = 0
    ''' <summary>
    ''' Built in BtnReadComp_Click and reused by ShowCompany, so ShowCompany only works after a
    ''' successful read of the option file.
    ''' </summary>
    Dim myStrConn As String = ""
    ''' <summary>
    ''' Counts CPU reads; GetCPU resets it to 0 when no Ethernet MAC address is found.
    ''' </summary>
    Dim mChkID As Integer = 0



    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles BtnReadCPU.Click
        Cursor.Current = Cursors.WaitCursor
        GetCPU()
        ' GetCPUold must run before GetMemoryold, because GetMemoryold appends to the text
        ' GetCPUold writes into TxtShowIDOld.
        GetCPUold()
        GetMemoryold()

        TxtMainboard.Text = SystemSerialNumber()
        mChkID += 1

        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Reads the Win32_Processor instances; if several are returned, only the last one's values
    ''' survive the loop.
    ''' </summary>
    Private Sub GetCPU()
        Dim searcher As ManagementObjectSearcher
        Dim collection As ManagementObjectCollection
        Dim info As ManagementObject

        Dim i As Integer
        Dim cpuid As String = ""
        Dim cpumaxclock As String = ""
        Dim numberofcore As String = ""
        TxtShowID.Text = ""

        Try

            searcher = New ManagementObjectSearcher("Select * From Win32_Processor")
            collection = searcher.Get()

            For Each info In collection
                cpuid = CType(info.Item("ProcessorID"), String)
                cpumaxclock = CType(info.Item("MaxClockSpeed"), String)
                numberofcore = CType(info.Item("NumberOfCores"), String)

            Next

            collection.Dispose()
            collection = Nothing
            searcher.Dispose()
            searcher = Nothing
            ' If the query returns no processors, info is still Nothing here, the call throws and
            ' the Catch blanks all three values, so the Finally shows "None".
            info.Dispose()
            info = Nothing

        Catch ex As Exception
            MessageBox.Show("Error : " & ex.Message)
            cpuid = ""
            cpumaxclock = ""
            numberofcore = ""

        Finally
            ' All three WMI values must be non-blank; otherwise the ID, MAC and old-ID boxes are
            ' blanked instead.
            If Trim(cpuid).Length > 0 And Trim(cpumaxclock).Length > 0 And Trim(numberofcore).Length > 0 Then
                i = Trim(cpuid).Length
                ' Mid(cpuid, i - 4, i) keeps the last five characters: for a 16-character ID, i =
                ' 16 gives characters 12 to 16. Clock and core count are joined with no separator,
                ' so 3400 and 4 display as "34004".
                TxtShowID.Text = Mid(cpuid, i - 4, i) & " - " & Trim(cpumaxclock) & Trim(numberofcore)

                '---get mac-----
                getMacAddress()
                ' getMacAddress leaves TxtMAC empty when no interface name starts with "Ethernet",
                ' and then the counter is reset.
                If Trim(TxtMAC.Text).Length = 0 Then
                    mChkID = 0
                    TxtMAC.Text = ""

                End If
                TxtShowMyMac.Text = ShowMacaddress(TxtMAC.Text)


            Else
                TxtShowID.Text = "None"
                TxtMAC.Text = ""
                TxtShowIDOld.Text = ""
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Masks a 12-hex-digit MAC string: each two-character pair is parsed as hex, 9 is added, and
    ''' the result is written back as uppercase hex. Any parse failure, such as a short or empty
    ''' input, returns "NONE".
    ''' </summary>
    Public Function ShowMacaddress(ByVal mMac As String) As String
        Try
            Dim X1, X2, X3, X4, X5, X6 As String
            Dim X11 As String
            Dim X21 As Integer
            Dim X2A As Integer = 0
            Dim Y As Integer
            Dim XA As Integer
            Dim XB As String
            Dim XC As String
            Dim XF As String

            X1 = Mid(mMac, 1, 2)
            X2 = Mid(mMac, 3, 2)
            X3 = Mid(mMac, 5, 2)
            X4 = Mid(mMac, 7, 2)
            X5 = Mid(mMac, 9, 2)
            X6 = Mid(mMac, 12, 2)

            X11 = "9"
            X21 = 0
            ' Y is the hex value of "9", i.e. the number 9 added to every byte.
            Y = Convert.ToInt32(X11, 16)
            XB = ""
            XC = ""
            For XA = 0 To 5
                If XA = 0 Then
                    X21 = Convert.ToInt32(X1, 16)
                End If
                If XA = 1 Then
                    X21 = Convert.ToInt32(X2, 16)
                End If
                If XA = 2 Then
                    X21 = Convert.ToInt32(X3, 16)
                End If
                If XA = 3 Then
                    X21 = Convert.ToInt32(X4, 16)
                End If
                If XA = 4 Then
                    X21 = Convert.ToInt32(X5, 16)
                End If
                If XA = 5 Then
                    X21 = Convert.ToInt32(X6, 16)
                End If
                X2A = X21 + Y
                XB = Convert.ToString(X2A, 16)
                ' A byte above F6 overflows to three hex digits and only the last two are kept: FA
                ' is 250, plus 9 is 259, hex "103", kept as "03".
                If Trim(XB).Length = 3 Then
                    XB = Mid(XB, 2, 2)
                End If
                XC = Trim(XC) & XB.ToUpper
            Next
            ' Only the first seven of the twelve masked digits are shown: "0A1B2C..." becomes
            ' "0A1B2 - C" followed by the digits 6 and 7, then "XXX".
            XF = Mid(XC, 1, 5) & " - " & Mid(XC, 6, 2) & "XXX"
            ShowMacaddress = XF


        Catch
            ShowMacaddress = "NONE"
        End Try
    End Function
    ''' <summary>
    ''' Finds the first interface whose name starts with "Ethernet" and writes its index, MAC and
    ''' name to the form.
    ''' </summary>
    Private Sub getMacAddress()
        Try
            Dim XA As Integer = 0
            Dim Mac As String
            Dim StrName As String
            Dim Macs As System.Net.NetworkInformation.NetworkInterface()

            ' At most ten interfaces are checked; the scan stops at the first one with an empty
            ' physical address, such as a loopback adapter. With fewer than ten interfaces and no
            ' match, the index runs past the array end, and the Catch blanks the three fields.
            For XA = 0 To 9
                Macs = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces

                Mac = ""
                Mac = Macs(XA).GetPhysicalAddress.ToString
                If Trim(Mac).Length = 0 Then
                    Exit For
                End If
                StrName = Macs(XA).Name.ToString
                If Mid(Trim(StrName), 1, 8) = "Ethernet" Then
                    LbID.Text = "[ " & CStr(XA) & " ]"
                    TxtMAC.Text = Mac
                    TxtShowMacName.Text = Trim(StrName)
                    Exit Sub
                End If
            Next

        Catch
            TxtMAC.Text = ""
            LbID.Text = ""
            TxtShowMacName.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Starts every display field blank so a failed read shows nothing rather than designer text.
    ''' </summary>
    Private Sub Frm_readid_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        TxtShowID.Text = ""
        TxtMAC.Text = ""
        TxtShowIDOld.Text = ""
        LabelStatus.Text = ""
        LbID.Text = ""
        TxtShowMyMac.Text = ""
        TxtShowMacName.Text = ""
        TxtEthernet.Text = ""
        TxtWIFI.Text = ""
        TxtMainboard.Text = ""
        TextBoxShow.Text = ""
    End Sub

    ''' <summary>
    ''' Shows the MaxClockSpeed of the last processor returned; on any WMI error the box is blanked.
    ''' </summary>
    Private Sub GetCPUold()
        Dim mt As Decimal
        Dim CPU As ManagementObject
        Try
            Dim dsk As New ManagementObjectSearcher("select * from win32_processor")
            For Each CPU In dsk.Get()
                mt = CType(CPU("MaxClockSpeed"), Decimal)
            Next
            TxtShowIDOld.Text = mt
        Catch
            TxtShowIDOld.Text = ""
        End Try
    End Sub
    Private Sub GetMemoryold()
        Dim RAM As ManagementObject
        Dim mtall As Integer
        Try
            Dim ram1 As New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
            For Each RAM In ram1.Get()
                ' TotalVisibleMemorySize is in kilobytes, so dividing by 1024 gives megabytes:
                ' 8388608 KB becomes 8192. The division yields a Double that is rounded when
                ' assigned to the Integer.
                mtall = Convert.ToInt32(RAM("TotalVisibleMemorySize")) / 1024
            Next

            TxtShowIDOld.Text = TxtShowIDOld.Text & " - " & mtall
        Catch
            ' A failure here wipes the clock value GetCPUold already wrote as well.
            TxtShowIDOld.Text = ""

        End Try
    End Sub

    ''' <summary>
    ''' Without the option file the handler exits silently and leaves the status label unchanged.
    ''' </summary>
    Private Sub BtnReadComp_Click(sender As System.Object, e As System.EventArgs) Handles BtnReadComp.Click
        Dim mpath As String = "", myfile, dtbname, userid, pwd, mserver As String
        Dim mautosignin As String = ""
        Dim myserver As String = ""
        Dim mclosetab As String = ""
        mpath = Application.StartupPath & "\" & "DatabaseOption.txt"
        myfile = ""
        mserver = ""
        dtbname = ""
        userid = ""
        pwd = ""
        ' Default used when the file has fewer than eight lines, selecting SQL Server login with
        ' user ID and password.
        mautosignin = "S"
        If Not System.IO.File.Exists(mpath) Then
            Exit Sub
        Else
            Cursor.Current = Cursors.WaitCursor
            Dim mystream1 As System.IO.StreamReader = System.IO.File.OpenText(mpath)
            Try
                Dim mdata As Integer = 0, myReadLine As String

                myReadLine = mystream1.ReadLine()
                ' Lines are positional: 0 database type, 1 Access file path, 2 server, 3 database
                ' name, 4 user ID, 5 password, 6 network mode, 7 sign-in mode, 8 close-tab
                ' setting. Lines after the ninth are read but ignored.
                Do Until myReadLine Is Nothing

                    If mdata = 0 Then
                        ' A first line other than 0, 1 or 2 leaves myDatabasetype at its previous
                        ' value, starting at 0.
                        If myReadLine = "0" Then
                            myDatabasetype = 0 'access
                        End If
                        If myReadLine = "1" Then
                            myDatabasetype = 1 ' sql
                        End If
                        If myReadLine = "2" Then
                            myDatabasetype = 2 'mysql
                        End If

                    End If
                    If mdata = 1 Then
                        myfile = myReadLine
                    End If
                    If mdata = 2 Then
                        mserver = myReadLine
                    End If
                    If mdata = 3 Then
                        dtbname = myReadLine
                    End If
                    If mdata = 4 Then
                        userid = myReadLine
                    End If
                    If mdata = 5 Then
                        pwd = myReadLine
                    End If
                    If mdata = 6 Then
                        If myReadLine = "0" Then
                            myserver = CStr(0) 'classic network connection
                        Else
                            myserver = CStr(1)
                        End If
                    End If
                    If mdata = 7 Then
                        mautosignin = myReadLine
                    End If
                    If mdata = 8 Then
                        mclosetab = myReadLine
                    End If

                    myReadLine = mystream1.ReadLine()
                    mdata += 1

                Loop

                mystream1.Close()

            Finally
                ' The Finally disposes the reader even if a read throws; there is no Catch, so
                ' such an exception still leaves the handler.
                If Not (mystream1 Is Nothing) Then
                    DirectCast(mystream1, IDisposable).Dispose()
                End If
            End Try


            If myDatabasetype = 0 Then
                myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & myfile
            End If
            If myDatabasetype = 1 Then
                '-------------------Security Login-------------
                If mautosignin = "S" Then
                    ' jaa becomes 1 when the server name starts with a digit or has ":" as its
                    ' fifth character, and such a server is reached over TCP on port 1433 with the
                    ' DBMSSOCN network library. Other names use a plain Data Source.
                    Dim jaa As Integer = 0, i As Integer
                    For i = 0 To 9
                        If Mid(mserver, 1, 1) = Convert.ToString(i) Then
                            jaa = 1
                        End If
                    Next
                    If Mid(mserver, 5, 1) = ":" Then
                        jaa = 1
                    End If
                    If jaa = 0 Then
                        myStrConn = "Data Source=" & mserver & ";Initial Catalog=" & dtbname & ";"
                        myStrConn = myStrConn & "Persist Security Info=True;User ID=" & userid & ";Password=" & pwd
                    Else

                        myStrConn = "Data Source=" & mserver & ",1433;Network Library=DBMSSOCN;"
                        myStrConn = myStrConn & "Initial Catalog=" & dtbname & ";User ID=" & userid & ";Password=" & pwd & ";"

                    End If

                Else
                    ' Any sign-in mode other than "S" uses Windows integrated security, and the
                    ' user ID and password lines are not used.
                    myStrConn = "Data Source=" & mserver & ";"
                    myStrConn = myStrConn & "Initial Catalog=" & dtbname & ";"
                    myStrConn = myStrConn & "integrated Security=SSPI;"
                    myStrConn = myStrConn & "Persist Security info=False;"
                    myStrConn = myStrConn & "Trusted_Connection=Yes;"
                End If

            End If
            If myDatabasetype = 2 Then
                myStrConn = "Server=" & mserver & ";Port=3306;Database=" & dtbname & ";"
                myStrConn = myStrConn & "Uid=" & userid & ";Pwd=" & pwd & ";"

            End If


            Try
                Select Case myDatabasetype
                    Case 0 : myConn = New System.Data.OleDb.OleDbConnection
                    Case 1 : myConn = New System.Data.SqlClient.SqlConnection
                    Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
                End Select

                ' The connection is opened once only as a test and closed at once; any failure,
                ' including an unknown provider or bad string, falls to the Catch.
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                '
                myConn.Close()
                LabelStatus.ForeColor = Color.White
                LabelStatus.BackColor = Color.Green
                If myDatabasetype = 0 Then

                    LabelStatus.Text = "Status : Access Database [ " & myfile & " ]"
                End If
                If myDatabasetype = 1 Then

                    LabelStatus.Text = "Status : SQL Server [ Server Name : " & mserver & " ]" & "  [ Database Name : " & dtbname & " ]"
                End If
                If myDatabasetype = 2 Then

                    LabelStatus.Text = "Status : MySQL [ Server Name : " & mserver & " ]" & "  [ Database Name : " & dtbname & " ]"
                End If

                ' Called only after the test open succeeds, so ShowCompany receives a myStrConn
                ' already known to connect.
                ShowCompany()
                Cursor.Current = Cursors.Default



            Catch
                ' On failure the status turns red and every company box is blanked so no stale
                ' data from an earlier read remains.
                LabelStatus.ForeColor = Color.White
                LabelStatus.BackColor = Color.Red
                LabelStatus.Text = "Status : No Connection"
                TxtCompanyname.Text = ""
                TxtCompanyshortname.Text = ""
                TxtCompanybranchcode.Text = ""
                TxtCompanyaddr1.Text = ""
                TxtCompanyaddr2.Text = ""
                TxtCompanytel.Text = ""
                TxtCompanytax.Text = ""


                MessageBox.Show("No Database Connection", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Creates a fresh connection and command of the provider chosen by myDatabasetype and shows
    ''' the first row of the Company table.
    ''' </summary>
    Private Sub ShowCompany()
        Cursor.Current = Cursors.WaitCursor
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim sql As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '-------------------Show company--------------------

            sql = "Select * From Company "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first row is read; when the table is empty the company boxes keep whatever
            ' they held before.
            mySqldr.Read()

            If mySqldr.HasRows = True Then

                ' Each column is read in its own Try, so a missing column or a value that cannot
                ' become text blanks only that box.
                Try
                    TxtCompanyname.Text = mySqldr.Item("Companyname")
                Catch
                    TxtCompanyname.Text = ""
                End Try
                Try
                    TxtCompanyshortname.Text = mySqldr.Item("CompanySname")
                Catch
                    TxtCompanyshortname.Text = ""
                End Try
                Try
                    TxtCompanybranchcode.Text = mySqldr.Item("Companybranchcode")
                Catch
                    TxtCompanybranchcode.Text = ""
                End Try
                Try
                    TxtCompanyaddr1.Text = mySqldr.Item("Companyaddr1")
                Catch
                    TxtCompanyaddr1.Text = ""
                End Try
                Try
                    TxtCompanyaddr2.Text = mySqldr.Item("Companyaddr2")
                Catch
                    TxtCompanyaddr2.Text = ""
                End Try
                Try
                    TxtCompanytel.Text = mySqldr.Item("Companytel")
                Catch
                    TxtCompanytel.Text = ""
                End Try
                Try
                    TxtCompanytax.Text = mySqldr.Item("Companytax")
                Catch
                    TxtCompanytax.Text = ""
                End Try

            End If 'sqlr.hasrows

            mySqldr.Close()

            myConn.Close()

        Catch ex As Exception
            ' On any error the connection is closed and the boxes are left as they were.
            myConn.Close()

        End Try

    End Sub



    Private Sub BtnReadMac_Click(sender As System.Object, e As System.EventArgs) Handles BtnReadMac.Click
        ListBox.Items.Clear()
        TxtEthernet.Text = ""
        TxtWIFI.Text = ""
        TextBoxShow.Text = ""

        ListMAC()

    End Sub
    ''' <summary>
    ''' Lists up to ten interfaces as raw MAC, masked MAC and name. As in getMacAddress, the loop
    ''' ends at the first empty address, and running past the last interface is silently swallowed.
    ''' </summary>
    Private Sub ListMAC()
        Dim Macs As System.Net.NetworkInformation.NetworkInterface()
        Dim Mac As String
        Dim StrName As String
        Dim macname As String

        Dim XA As Integer = 0

        Try
            For XA = 0 To 9
                Macs = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces

                Mac = ""
                Mac = Macs(XA).GetPhysicalAddress.ToString
                If Trim(Mac).Length = 0 Then
                    Exit For
                End If
                StrName = Macs(XA).Name.ToString
                macname = ShowMacaddress(Mac)

                ListBox.Items.Add(Mac & "     " & macname & "     " & StrName)
                ' Every matching interface overwrites the box, so the last Ethernet or Wi-Fi entry
                ' in the list is the one shown.
                If Mid(Trim(StrName), 1, 8) = "Ethernet" Then
                    TxtEthernet.Text = Mac & "     " & macname
                End If
                If Mid(Trim(StrName), 1, 5) = "Wi-Fi" Then
                    TxtWIFI.Text = Mac & "     " & macname
                End If


            Next

        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Uses late-bound WMI through GetObject, which needs Option Strict Off, and joins the serial
    ''' numbers of all baseboards.
    ''' </summary>
    Private Function SystemSerialNumber() As String
        Try
            Dim objWMIService As Object
            Dim objItems As Object
            Dim objitem As Object
            Dim strResults As String

            objWMIService = GetObject("WinMgmts:")
            strResults = ""


            objItems = objWMIService.InstancesOf("Win32_BaseBoard")

            For Each objitem In objItems
                strResults = strResults & ", " & objitem.SerialNumber
            Next

            If strResults.Length > 0 Then
                ' Removes the leading ", ": boards "A" and "B" build ", A, B", returned as "A, B".
                ' With no boards the result stays empty.
                strResults = strResults.Substring(2)
            End If
            Return strResults
        Catch
            Return ""
        End Try


    End Function
    Private Sub ListBox_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListBox.MouseClick
        Try


            ' A click with no item selected makes SelectedItem Nothing; the exception is swallowed
            ' and the box keeps its text.
            TextBoxShow.Text = ListBox.SelectedItem.ToString
        Catch

        End Try
    End Sub
End Class
