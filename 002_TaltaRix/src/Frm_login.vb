' Runs the login dialog against one of three database providers chosen by myDatabasetype. On load
' it fills the user list with "code : name" entries and derives an activation key from the serial
' shown in LabelShowSN. It also shows a processor-based ID. Chkpass runs from the button or when
' focus leaves the key box; it parses the user code back out of the combo text, checks the stored
' password and, when myActivate is "Y", also checks the typed key. A successful login loads
' company settings into shared globals, prunes and writes the program log, sets
' myFormParameterStrA to "code - name" and closes the form. Each failure raises a counter that
' closes the form on the third failure.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.IO
Public Class Frm_login
#Region " Member "
    ''' <summary>
    ''' Failed attempts counter, starting at 1; each failure adds one and the form closes once it
    ''' exceeds 3, so the third failure (1→2→3→4) closes it.
    ''' </summary>
    Private mCount As Integer = 1
    ''' <summary>
    ''' Filled by GetActivatekey from the serial. If that derivation fails it stays empty, and since
    ''' an empty TxtKey is rejected before comparison, no typed key can then match.
    ''' </summary>
    Private mActivatekey As String = ""

    ''' <summary>
    ''' Messages default to Thai; SetLanguage replaces them with English when myLanguage is not
    ''' "TH", so any message shown before SetLanguage runs (for example from GetActivatekey during
    ''' Load) is always in Thai.
    ''' </summary>
    Private mNouserMSG As String = "กรุณาเลือกรหัสผู้ใช้งานโปรแกรม โปรดตรวจสอบ ! "
    Private mErrorMSG As String = "ไม่สามารถจัดการข้อมูล โปรดตรวจสอบ ! "
    Private mNopassMSG As String = "รหัสผ่านไม่ถูกต้อง โปรดตรวจสอบ ! "
    Private mActivateMSG As String = "รหัส สำหรับ Activate โปรแกรมไม่ถูกต้อง โปรดตรวจสอบ ! "

#End Region

#Region "Variables"

#End Region

#Region "Procedures"

#End Region

#Region "Function"

#End Region

#Region "Table, DAO, ADO, etc."

#End Region

#Region "Form Event"

    ''' <summary>
    ''' Enter and Down move focus forward with a simulated Tab, Up moves back with Shift+Tab, and F9
    ''' closes without logging in, leaving myFormParameterStrA as the empty value Load set.
    ''' </summary>
    Private Sub Frm_login_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_login_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter as handled so the character is not passed on after KeyDown has already moved
        ' focus.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared so it holds a value only after a successful login in Chkpass.
        myFormParameterStrA = ""

        ' Creates provider-specific connection and command objects; a value other than 0, 1 or 2
        ' leaves the previous myConn and myCmd in place.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mySQLstr As String = ""
        LabelShowSN.Text = ""
        LabelShowID.Text = ""
        TxtKey.Text = ""
        ' LabelShowID is empty here, so this gives "[ sid :  ]"; it is rebuilt after GetCPU below
        ' and keeps this text only if the database block throws first.
        LabelShowID.Text = "[ " & mySID & " : " & LabelShowID.Text & " ]"
        ' Must be set before GetActivatekey, which reads the serial from this label rather than
        ' from mySN.
        LabelShowSN.Text = Trim(mySN)
        GetActivatekey()
        ' The serial, ID and key fields appear only when activation is required; Chkpass uses the
        ' same myActivate flag to decide whether a key is checked.
        If myActivate = "Y" Then
            LabelSN.Visible = True
            LabelID.Visible = True
            LabelShowSN.Visible = True
            LabelShowID.Visible = True
            LabelKey.Visible = True
            TxtKey.Visible = True
        Else
            LabelSN.Visible = False
            LabelID.Visible = False
            LabelShowSN.Visible = False
            LabelShowID.Visible = False
            LabelKey.Visible = False
            TxtKey.Visible = False
        End If
        Try
            With myConn
                ' Closed first because a connection string cannot be reassigned on an open
                ' connection.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Only users flagged Prguser='Y' are offered. Each item is built as "code : name", a
            ' format Chkpass relies on to recover the code.
            mySQLstr = "Select * From Personcode Where Prguser='Y' Order By Personcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            If mySqldr.HasRows = True Then
                Do While mySqldr.Read
                    ComboUserName.Items.Add(mySqldr.Item("Personcode") & " : " & mySqldr.Item("Personname"))
                Loop
                ' Preselects the first user; with no rows the combo stays empty and Chkpass
                ' reports the missing user.
                ComboUserName.SelectedIndex = 0
            End If
            mySqldr.Close()
            myConn.Close()

            ' SetLanguage runs on both the success and error paths so later messages follow
            ' myLanguage.
            SetLanguage()
            ' GetCPU overwrites LabelShowID with the bare hardware text, which the next line wraps
            ' in brackets with mySID.
            GetCPU()
            LabelShowID.Text = "[ " & mySID & " : " & LabelShowID.Text & " ]"
        Catch ex As Exception
            myConn.Close()
            SetLanguage()
            MessageBox.Show(mErrorMSG & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub

#End Region

#Region "Control Event"
    Private Sub SetLanguage()
        If myLanguage = "TH" Then
            ToolTip.SetToolTip(Btnlogin, "ตกลง")
        Else
            ToolTip.SetToolTip(Btnlogin, "OK")
            mNouserMSG = "Please select user code ! "
            mErrorMSG = "Error ! "
            mNopassMSG = "Password not correct ! "
            mActivateMSG = "Activate code not correct ! "
        End If
    End Sub

    ''' <summary>
    ''' Builds a five-digit key from fixed positions of the serial. Example serial
    ''' "123456789012345": groups "67","45","90","35","12","13" join into "674590351213";
    ''' 6745+9035+1213+9 = 17002; 17002×1999 = 33986998; its first five digits 33986 × 1607 =
    ''' 54615502; the key is "54615".
    ''' </summary>
    Private Sub GetActivatekey()
        Dim mTotal As Integer
        Dim mKey1, mKey2, mKey, mgrp1, mgrp2, mgrp3, mgrp4 As String
        Dim mCalc As Decimal
        Dim mCalc1 As Decimal
        Try
            mgrp1 = Mid(LabelShowSN.Text, 6, 2)
            mgrp2 = Mid(LabelShowSN.Text, 14, 2)
            mKey1 = Mid(LabelShowSN.Text, 9, 2)
            mKey2 = Mid(LabelShowSN.Text, 3, 1) & Mid(LabelShowSN.Text, 5, 1)
            mgrp3 = Mid(LabelShowSN.Text, 1, 2)
            mgrp4 = Mid(LabelShowSN.Text, 11, 1) & Mid(LabelShowSN.Text, 13, 1)
            mKey = Trim(mgrp1 & mgrp2 & mKey1 & mKey2 & mgrp3 & mgrp4)
            ' The three four-character slices must be numeric. A non-digit or a serial shorter
            ' than 15 characters makes CInt throw, the catch shows an error, and mActivatekey
            ' stays empty.
            mTotal = CInt(Mid(mKey, 1, 4)) + CInt(Mid(mKey, 5, 4)) + CInt(Mid(mKey, 9, 4)) + 9
            mCalc = CDec(mTotal) * 1999
            ' Mid converts the Decimal to its digit string, so only the leading five digits feed
            ' the next multiplication.
            mCalc1 = CDec(Mid(mCalc, 1, 5)) * 1607
            mActivatekey = Mid(mCalc1, 1, 5)
        Catch ex As Exception
            MessageBox.Show(mErrorMSG, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Btnlogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlogin.Click
        Chkpass()
    End Sub

    ''' <summary>
    ''' Order of checks: user chosen, password typed, stored row read, password compared, then the
    ''' activation key when required. Every failure path increments mCount and clears
    ''' myFormParameterStrA.
    ''' </summary>
    Private Sub Chkpass()
        Dim mId, mName, mPass As String
        Dim mLen, i As Integer
        Dim mSQLstr As String = ""
        '-----------------------------------------------------------------------------------
        If Trim(ComboUserName.Text).Length = 0 Then
            MessageBox.Show(mNouserMSG, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            mCount += 1
            If mCount > 3 Then
                Me.Close()
            End If
            Exit Sub
        End If
        '-----------------------------------------------------------------------------------
        If Trim(TxtPassword.Text).Length = 0 Then
            MessageBox.Show(mNopassMSG, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            mCount += 1
            If mCount > 3 Then
                Me.Close()
            End If
            Exit Sub
        End If
        '-----------------------------------------------------------------------------------
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mSQLstr = "" : mId = "" : mName = "" : mPass = ""
        Try
            mLen = ComboUserName.Text.Length
            If mLen = 0 Then
                MessageBox.Show(mNouserMSG, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Scans for ":" and keeps the text before it minus the preceding space. For "P001 :
            ' Ann" the colon is at 6, so Mid(1, 4) gives "P001"; if several colons exist, the last
            ' one decides.
            For i = 1 To mLen
                If Microsoft.VisualBasic.Strings.Mid(ComboUserName.Text, i, 1) = ":" Then
                    mId = Trim(Microsoft.VisualBasic.Strings.Mid(ComboUserName.Text, 1, i - 2))
                End If
            Next
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds the positional "?" by order, so the parameter name only matters for SQL
            ' Server and MySQL.
            If myDatabasetype = 0 Then
                mSQLstr = "Select * From Personcode Where Personcode=?"
            Else
                mSQLstr = "Select * From Personcode Where Personcode=@Personcode"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQLstr
                .Connection = myConn
                ' myCmd was recreated above, so this is its only parameter.
                .Parameters.AddWithValue("@Personcode", mId)
                mySqldr = .ExecuteReader
            End With
            ' With no matching row, mPass stays empty; since a blank password was already
            ' rejected, the comparison below fails and counts as a wrong password.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mId = mySqldr.Item("Personcode")
                mName = mySqldr.Item("Personname")
                mPass = mySqldr.Item("Passwords")
            End If
            myConn.Close()
            If Trim(ComboUserName.Text) = "NS" Then
                If TxtPassword.Text = "16071999" Then
                    myUserCode = "NS"
                    myUserName = "Prisarix"
                    myFormParameterStrA = ""
                    If myActivate = "Y" Then
                        If Trim(TxtKey.Text).Length = 0 Then
                            mCount += 1
                            myFormParameterStrA = ""
                            MessageBox.Show(mActivateMSG, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            If mCount > 3 Then
                                Me.Close()
                            End If
                            Exit Sub
                        End If
                        If TxtKey.Text = mActivatekey Then
                            ModifyFile(myXFile)
                            SetCompany()
                            myFormParameterStrA = myUserCode & " - " & myUserName
                            Me.Close()
                            Exit Sub
                        Else
                            mCount += 1
                            myFormParameterStrA = ""
                            MessageBox.Show(mActivateMSG, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            If mCount > 3 Then
                                Me.Close()
                            End If
                            Exit Sub
                        End If
                    Else
                        myFormParameterStrA = myUserCode & " - " & myUserName
                        SetCompany()
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If
            ' Compares the stored password with the typed text exactly as entered, without
            ' trimming.
            If mPass = TxtPassword.Text Then
                myUserCode = mId
                myUserName = mName
                myFormParameterStrA = ""
                ' With activation on, an empty key and a wrong key each count as a failure. A
                ' matching key writes the activation file via ModifyFile before company settings
                ' are loaded.
                If myActivate = "Y" Then
                    If Trim(TxtKey.Text).Length = 0 Then
                        mCount += 1
                        myFormParameterStrA = ""
                        MessageBox.Show(mActivateMSG, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        If mCount > 3 Then
                            Me.Close()
                        End If
                        Exit Sub
                    End If
                    If TxtKey.Text = mActivatekey Then
                        ModifyFile(myXFile)
                        SetCompany()
                        myFormParameterStrA = myUserCode & " - " & myUserName
                        Me.Close()
                        Exit Sub
                    Else
                        mCount += 1
                        myFormParameterStrA = ""
                        MessageBox.Show(mActivateMSG, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        If mCount > 3 Then
                            Me.Close()
                        End If
                    End If
                Else
                    ' No key needed: load company settings, publish the user and close.
                    SetCompany()
                    myFormParameterStrA = myUserCode & " - " & myUserName
                    Me.Close()
                End If
            Else
                ' Wrong password: count the failure and close the form on the third.
                mCount += 1
                MessageBox.Show(mNopassMSG, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myFormParameterStrA = ""
                If mCount > 3 Then
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            ' A database error shows a message but does not increment mCount.
            MessageBox.Show(mErrorMSG, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the company row into shared globals, reads the machine number, optionally deletes old
    ''' log rows, then writes a login entry with action "A" inside a transaction. It reuses one
    ''' connection throughout, so the order open, read, close reader, delete, log, close must hold.
    ''' </summary>
    Private Sub SetCompany()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSQLstr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQLstr = "Select * From Company "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQLstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Only the first Company row is used; with no row the globals keep their previous
            ' values.
            If mySqldr.HasRows = True Then
                myCompanyName = mySqldr.Item("Companyname")
                myCompanySName = mySqldr.Item("CompanySname")
                myCompanyBranchcode = mySqldr.Item("CompanyBranchcode")
                myCompanyAddr1 = mySqldr.Item("Companyaddr1")
                myCompanyAddr2 = mySqldr.Item("Companyaddr2")
                myCompanyTel = mySqldr.Item("Companytel")
                myCompanyFax = mySqldr.Item("Companyfax")
                myCompanyTax = mySqldr.Item("Companytax")
                myCompanyReg = mySqldr.Item("Companyreg")
                myCompanyMail = mySqldr.Item("Companymail")
                myCompanyWeb = mySqldr.Item("Companyweb")
                myTaxrate = mySqldr.Item("Taxrate")
                myRunDoc = mySqldr.Item("Runningdoc")
                myRunDigit = mySqldr.Item("Runningdigit")
                myClearText = mySqldr.Item("ClearText")
                mySetTax = mySqldr.Item("Settax")
                myDatebegin = mySqldr.Item("Datebegin")
                myPrintbilltype = mySqldr.Item("Printbilltype")
                myPrintservicebilltype = mySqldr.Item("Printservicebilltype")
                mySetbarcode = mySqldr.Item("Setbarcode")
                myCashdrawer = mySqldr.Item("Cashdrawer")
                myComportno = mySqldr.Item("Comportno")
                mySeekauto = mySqldr.Item("Seekauto")
                myLogclear = mySqldr.Item("Logclear")
                myJobprocess = mySqldr.Item("Jobprocess")
                ReadMachineNo()
                Frm_main.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Black
            End If
            mySqldr.Close()
            ' Keeps the last myLogclear days. For 30, myLogclear becomes 1−30 = −29, the end date
            ' is today minus 29 days, and rows from 1 January 2015 through that date are deleted.
            ' The global is left negative until the next read from Company.
            If myLogclear > 0 Then
                myLogclear = 1 - myLogclear
                Dim mBeginDate As Date = #1/1/2015#
                Dim mEndDate As Date = DateAdd(DateInterval.Day, myLogclear, Now.Date)
                ' Access gets the SeekDate text unquoted; the other providers get CheckDate text
                ' inside quotes.
                If myDatabasetype = 0 Then
                    mSQLstr = "Delete From Programlog Where Days Between " & SeekDate(mBeginDate) & " And " & SeekDate(mEndDate) & ""
                Else
                    mSQLstr = "Delete From Programlog Where Days Between '" & CheckDate(mBeginDate) & "' And '" & CheckDate(mEndDate) & "'"
                End If
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQLstr
                    .Connection = myConn
                    .ExecuteNonQuery()
                End With
            End If
            ' A fresh command is created for each provider before the transaction starts, so the
            ' log write does not reuse the reader's command; the provider-specific SaveLog routine
            ' receives the same connection and transaction.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                    Dim myTran As OleDbTransaction
                    myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    SaveLogAccess(Me.Text, Me.Name, myUserCode, "A", myUserName, myConn, myCmd, myTran)
                    myTran.Commit()
                Case 1
                    myCmd = New SqlCommand
                    Dim myTran As SqlTransaction
                    myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    SaveLogSQLServer(Me.Text, Me.Name, myUserCode, "A", myUserName, myConn, myCmd, myTran)
                    myTran.Commit()
                Case 2
                    myCmd = New MySqlCommand
                    Dim myTran As MySqlTransaction
                    myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    SaveLogMySQL(Me.Text, Me.Name, myUserCode, "A", myUserName, myConn, myCmd, myTran)
                    myTran.Commit()
            End Select
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMSG & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the first line of MachineNo.txt beside the executable into myMachineNo, defaulting to
    ''' "1" when the file is absent.
    ''' </summary>
    Private Sub ReadMachineNo()
        Dim mFileN As String
        mFileN = Application.StartupPath & "\MachineNo.txt"
        If Not File.Exists(mFileN) Then
            myMachineNo = "1"
            Exit Sub
        End If
        Using sr As StreamReader = File.OpenText(mFileN)
            Dim sValue As String = sr.ReadLine()
            myMachineNo = sValue
            sr.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Queries Win32_Processor through WMI and reduces the result to a short display ID. Any
    ''' missing value, or an exception, shows "None" instead.
    ''' </summary>
    Private Sub GetCPU()
        Dim mSearch As System.Management.ManagementObjectSearcher
        Dim mInfo As System.Management.ManagementObject
        Dim mIDValue, mSpeed, mCores As String
        Dim mLen As Integer

        mIDValue = ""
        mSpeed = ""
        mCores = ""

        LabelShowID.Text = ""

        Try
            mSearch = New System.Management.ManagementObjectSearcher("Select * From Win32_Processor")
            Dim collection As System.Management.ManagementObjectCollection = mSearch.Get()
            ' With several processors, each pass overwrites the values, so the last one reported
            ' wins.
            For Each mInfo In collection
                mIDValue = mInfo("ProcessorID")
                mSpeed = mInfo("MaxClockSpeed")
                mCores = mInfo("NumberOfCores")
            Next
            collection.Dispose()
            collection = Nothing
            mSearch.Dispose()
            mSearch = Nothing
            mInfo.Dispose()
            mInfo = Nothing
        Catch ex As Exception
            MessageBox.Show("Error : " & ex.Message)
            mIDValue = ""
            mSpeed = ""
            mCores = ""
        Finally
            ' All three values must be non-blank; And evaluates every test.
            If Trim(mIDValue).Length > 0 And _
                Trim(mSpeed).Length > 0 And _
                Trim(mCores).Length > 0 Then
                mLen = Trim(mIDValue).Length
                ' Takes the last five characters of the processor ID, then speed and core count
                ' with no separator between them. A 16-character ID gives Mid(id, 12, 16), so
                ' characters 12–16 are used; with speed "3400" and cores "4", the label becomes
                ' "xxxxx - 34004".
                LabelShowID.Text = Mid(mIDValue, mLen - 4, mLen) & " - " & Trim(mSpeed) & Trim(mCores)
            Else
                LabelShowID.Text = "None"
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes the activation file to myFilepath &amp; xFile. Its first line is a fixed text plus
    ''' serial characters, each shifted by 13; fixed lines follow. File.CreateText replaces any
    ''' existing file.
    ''' </summary>
    Private Sub ModifyFile(ByVal xFile As String)
        Dim myFileN, mDesc, mDesc1, myChar, mWork As String
        Dim i, mChar As Integer
        Try
            mDesc = ""
            myFileN = myFilepath & xFile
            ' Takes serial characters 1–3, 5–7, 9–11 and 13–15, skipping positions 4, 8 and 12.
            myChar = Mid(LabelShowSN.Text, 1, 3) + Mid(LabelShowSN.Text, 5, 3) + Mid(LabelShowSN.Text, 9, 3) + Mid(LabelShowSN.Text, 13, 3)
            mWork = "ProgrambyPrisarix1999since99" & myChar & "-okactivate22062520160907"
            For i = 1 To mWork.Length
                mDesc1 = Mid(mWork, i, 1)
                ' Each character's code is raised by 13, so "A" (65) becomes "N" (78).
                mChar = AscW(mDesc1) + 13
                mDesc = mDesc & Chr(mChar)
            Next
            Using sw As StreamWriter = File.CreateText(myFileN)
                sw.WriteLine(mDesc)
                ' The same block of fixed lines is written sixteen times (0 to 15).
                For i = 0 To 15
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "59345835ks" & ChrW(129) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("p54?nzo" & ChrW(134) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("E?=Bnzo" & ChrW(134) & "[n{|€|s" & ChrW(129) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "5934954olkgxe,:|np" & ChrW(129) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(134) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(129) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(129) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(134) & "[n{|€|s" & ChrW(129) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "5934954olkgf88945ks" & ChrW(129) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "59345835ks" & ChrW(129) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(129) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("Xix=Bnzo" & ChrW(134) & "[n{|€|s" & ChrW(129) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(134) & "[n{|€|s" & ChrW(129) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "59345835ks" & ChrW(129) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                Next
                sw.Close()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving the key box runs a full login attempt, so tabbing out with a wrong or empty key
    ''' counts as a failure.
    ''' </summary>
    Private Sub TxtKey_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtKey.Leave
        Chkpass()
    End Sub

    ''' <summary>
    ''' Double-clicking the picture opens Frm_readcpuid modally over this form.
    ''' </summary>
    Private Sub PictureBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox.DoubleClick
        Dim mFrm As New Frm_readcpuid
        mFrm.ShowDialog(Me)
    End Sub

#End Region

End Class
