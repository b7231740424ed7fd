' Holds the application's shared state and the helpers many forms call: late-bound connection,
' command and reader slots, company and program settings, license-record handling, date and money
' formatting, grid checks, language captions, logging and job totals. ReadDatabaseOptionFile sets
' myDatabasetype (0 OleDb, 1 SqlClient, 2 MySql), and that value then decides which provider
' objects OpenPermission creates, whether SQL uses "?" or named parameters, and how the date
' helpers build literals. SetFilepath must run before CreateFile, ReadFile and ActivateNow, which
' keep a character-shifted license record whose counter, serial and status sit at fixed positions.
' The language helpers read six-field records of the shape the CreateLanguageFile routines write,
' and the job routines reuse the shared myCmd inside a caller's connection and transaction.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Module myModule
    ''' <summary>
    ''' Late-bound slots shared by every caller. OpenPermission replaces myConn and myCmd with new
    ''' objects of the provider chosen by myDatabasetype. SetJobCurrStatus and CalJobMoney then run
    ''' commands through myCmd and keep their reader in mySqldr, so whichever code last assigned
    ''' myCmd decides the provider those routines talk to.
    ''' </summary>
    Public myConn, myCmd, mySqldr, myAdapter, myDbType, myTr As Object
    Public myStrConn As String
    ''' <summary>
    ''' Selects the data provider and SQL dialect. 0 gives OleDb with positional "?" parameters and
    ''' #-wrapped dates, 1 gives SqlClient with quoted month-first dates, and 2 gives MySql with
    ''' quoted year-first dates. Any other value makes the date helpers return an empty string.
    ''' </summary>
    Public myDatabasetype As Integer
    Public myDataset As DataSet
    Public myDsCash As DataSet
    Public myDsBarcode As DataSet
    Public myDsPerson As DataSet
    Public myDsPersonTemp As DataSet
    Public myCompanyName, myCompanySName, myCompanyBranchcode, myCompanyAddr1, myCompanyAddr2, myCompanyTel, myCompanyFax, myCompanyMail, myCompanyWeb, myCompanyTax, myCompanyReg As String
    ''' <summary>
    ''' Whole-number percentage used by CalJobMoney, for example 7 for seven percent. It is divided
    ''' by 100, or by 100 plus itself, so storing a fraction such as 0.07 would give nearly zero
    ''' tax.
    ''' </summary>
    Public myTaxrate As Decimal
    ''' <summary>
    ''' myRunDigit holds the width, "3" to "7", that RunDigit pads running numbers to. Any other
    ''' value makes RunDigit return "000".
    ''' </summary>
    Public mySetTax, myRunDoc, myRunDigit, myClearText, mySetbarcode As String
    Public myDatebegin As Date
    Public myMaincurrency, mySubcurrency, myMachineNo As String
    Public myCashdrawer, myComportno As String
    Public myPrintbilltype, myPrintservicebilltype As String
    Public myFormParameterStrA, myFormParameterStrB, myFormParameterStrC, myFormParameterStrD, myFormParameterStrE, myFormParameterStrF As String

    'Program Option
    Public mySeekauto As String = "Y"
    Public myLogclear As Integer = 15
    ''' <summary>
    ''' Chooses the translation column the ShowLang helpers use: "TH" takes field 3, "EN" field 4
    ''' and "OT" field 5. CreateProgramOption saves it as "Language=" followed by this value.
    ''' </summary>
    Public myLanguage As String = "TH"
    Public myJobprocess As String = "N"
    'Program Permission
    Public myUserCode, myUserName As String
    Public myTimecode As String = ""
    Public myReportPath As String
    Public myFilepath As String = ""
    Public mySQLServerVersion As String = "SQL"
    ''' <summary>
    ''' Set to "Y" by CreateFile, ReadFile and ActivateNow in three cases: the license file is
    ''' missing, it cannot be read or written, or its counter passes myActivatecount. No routine in
    ''' this module sets it back to "N".
    ''' </summary>
    Public myActivate As String = "N"
    'New version
    Public myVersion As String = "SS"
    ''' <summary>
    ''' Field initializers run in declaration order, so mySID is built from the default myVersion.
    ''' ReadDatabaseOptionFile rebuilds both together whenever it reads a recognized first line.
    ''' </summary>
    Public mySID As String = "NSE" + myVersion
    Public mySN As String = ""
    ''' <summary>
    ''' ReadDatabaseOptionFile resets this file name to one of three names, together with myVersion
    ''' and mySID, according to the database type.
    ''' </summary>
    Public myXFile As String = "Opengl32.dll"
    ''' <summary>
    ''' Highest counter value ReadFile still accepts. A stored counter of 29 becomes 30 and passes;
    ''' a stored 30 becomes 31 and sets myActivate.
    ''' </summary>
    Public myActivatecount As Integer = 30
    ''' <summary>
    ''' Set to "Y" only by ReadFile, when the status letters of the license record read "un".
    ''' </summary>
    Public myUnregis As String = "N"

    Public Sub SetFilepath()
        'Myfilepath
        myFilepath = ""
        ' The path ends with a backslash because CreateFile, ReadFile and ActivateNow append bare
        ' file names to it. For example, xFile "a.dll" resolves to the common application data
        ' folder plus \Globalizations\a.dll.
        myFilepath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Globalizations\"
    End Sub
    Public Sub ReadDatabaseOptionFile()
        ' Only the first line is used. "0", "1" and "2" select the database type with its matching
        ' version, ID and file name. A missing file, or any other text, leaves type 0 and does not
        ' touch myVersion, mySID or myXFile.
        Dim mPath As String = Application.StartupPath & "\DatabaseOption.txt"
        myDatabasetype = 0
        If Not System.IO.File.Exists(mPath) Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' OpenText sits outside the Try, so an error opening the file reaches the caller. The
        ' Finally disposes the reader even if ReadLine throws.
        Dim objReader As IO.StreamReader = IO.File.OpenText(mPath)
        Try
            ' An empty file gives Nothing here. VB compares Nothing as an empty string, so it
            ' matches none of the cases below and the type stays 0.
            Dim newLine As String = objReader.ReadLine
            If newLine = "0" Then
                myDatabasetype = 0
                myVersion = "SS"
                mySID = "NSE" + myVersion
                myXFile = "Opengl32.dll"
            End If
            If newLine = "1" Then
                myDatabasetype = 1
                myVersion = "NS"
                mySID = "NSE" + myVersion
                myXFile = "Opengl64.dll"
            End If
            If newLine = "2" Then
                myDatabasetype = 2
                myVersion = "NM"
                mySID = "NSE" + myVersion
                myXFile = "Openglx64.dll"
            End If
            objReader.Close()
        Finally
            If Not (objReader Is Nothing) Then CType(objReader, IDisposable).Dispose()
        End Try


    End Sub
    ''' <summary>
    ''' Writes the initial license record only when xFile does not yet exist in myFilepath, so later
    ''' calls keep the existing counter. The first line holds a 26-character prefix, the two-digit
    ''' counter "00", a 12-character code taken from the current time and a fixed suffix, with every
    ''' character shifted up by 13. Fixed lines follow, and the same first line is also written into
    ''' four companion files under fixed names. Any exception sets myActivate to "Y".
    ''' </summary>
    Public Sub CreateFile(ByVal xFile As String)
        Try
            Dim Mh_Folder, Mh_Year, Mi_Date, Mi_Month, Mh_Hour, Mi_Minute, Mh_Second, mCharater As String
            Dim vSystemcomponent As String
            Dim Mi_Key, mFiles, mCode As String
            Dim m_Key, m_Char As Integer

            Dim file As String = "" + myFilepath + "" + xFile
            ' The folder is created first because File.Exists and CreateText below depend on it; a
            ' failure here jumps to the Catch.
            If Not System.IO.Directory.Exists(myFilepath) Then System.IO.Directory.CreateDirectory(myFilepath)
            If System.IO.File.Exists(file) Then Exit Sub
            'GEN relase file

            vSystemcomponent = ""

            'Read system date /time
            Mh_Folder = Mid(Now.Year, 1, 2)
            ' Mid works on the integer year's decimal text, so for 2024 the line above gives "20"
            ' and this line gives "24".
            Mh_Year = Mid(Now.Year, 3, 2)
            If Now.Day < 10 Then
                Mi_Date = "0" & Now.Day
            Else
                Mi_Date = Now.Day
            End If
            If Now.Month < 10 Then
                Mi_Month = "0" & Now.Month
            Else
                Mi_Month = Now.Month
            End If
            If Now.Hour < 10 Then
                Mh_Hour = "0" & Now.Hour
            Else
                Mh_Hour = Now.Hour
            End If
            If Now.Minute < 10 Then
                Mi_Minute = "0" & Now.Minute
            Else
                Mi_Minute = Now.Minute
            End If


            ' The parts are joined in a fixed mixed order: hour, two-digit year, day, century,
            ' minute, month. Example: 5 March 2024 at 09:07 gives "09"+"24"+"05"+"20"+"07"+"03" =
            ' "092405200703". The next line cuts this into four 3-character groups and rejoins
            ' them in the same order, so mCode is the same 12-character string.
            Mh_Second = Trim(Mh_Hour & Mh_Year & Mi_Date & Mh_Folder & Mi_Minute & Mi_Month)
            mCode = Mid(Mh_Second, 1, 3) & Mid(Mh_Second, 4, 3) & Mid(Mh_Second, 7, 3) & Mid(Mh_Second, 10, 3)
            ' The counter "00" lands at positions 27–28 and the code at 29–40. ReadFile and
            ' ActivateNow slice exactly these positions, so changing the prefix length would shift
            ' every field they read.
            vSystemcomponent = "ProgrambyPrisarix1999since00" & mCode & "-noactivate01202105208107"

            Mi_Key = ""

            ' Each character code is raised by 13 and turned back into a character with Chr.
            ' ReadFile and ActivateNow reverse this by subtracting 13 with AscW and ChrW.
            For m_Key = 1 To vSystemcomponent.Length
                mCharater = Mid(vSystemcomponent, m_Key, 1)
                m_Char = AscW(mCharater) + 13

                Mi_Key = Mi_Key + CStr(Chr(m_Char))
            Next


            'Create file
            Dim objWrite As IO.StreamWriter = System.IO.File.CreateText(file)
            Try
                objWrite.WriteLine(Mi_Key)
                ' The lines after the first are fixed text written 16 times (0 To 15). The readers
                ' in this module look only at the first line, so these lines never affect the
                ' decoded fields.
                For m_Key = 0 To 15
                    objWrite.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    objWrite.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWrite.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWrite.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    objWrite.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    objWrite.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    objWrite.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                Next
                objWrite.Close()

            Finally
                If Not (objWrite Is Nothing) Then CType(objWrite, IDisposable).Dispose()
            End Try


            'GEN relase file
            Dim objWrite01 As IO.StreamWriter = System.IO.File.CreateText(myFilepath + "Appinfoext.dll")
            Try
                objWrite01.WriteLine(Mi_Key)
                For m_Key = 0 To 10
                    objWrite01.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite01.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite01.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite01.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite01.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWrite01.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWrite01.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite01.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite01.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite01.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite01.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWrite01.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWrite01.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    objWrite01.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite01.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    objWrite01.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite01.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                objWrite01.Close()

            Finally
                If Not (objWrite01 Is Nothing) Then CType(objWrite01, IDisposable).Dispose()
            End Try


            'GEN relase file
            Dim objWrite02 As IO.StreamWriter = System.IO.File.CreateText(myFilepath + "Colorapi32.dll")
            Try
                objWrite02.WriteLine(Mi_Key)
                For m_Key = 0 To 8
                    objWrite02.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite02.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite02.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite02.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite02.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite02.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite02.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite02.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite02.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWrite02.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWrite02.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    objWrite02.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite02.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                objWrite02.Close()

            Finally
                If Not (objWrite02 Is Nothing) Then CType(objWrite02, IDisposable).Dispose()
            End Try

            'GEN relase file
            Dim objWrite03 As IO.StreamWriter = System.IO.File.CreateText(myFilepath + "Keyboardsvc.dll")
            Try
                objWrite03.WriteLine(Mi_Key)
                For m_Key = 0 To 15
                    objWrite03.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    objWrite03.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite03.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite03.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite03.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite03.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite03.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite03.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite03.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite03.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWrite03.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWrite03.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWrite03.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWrite03.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    objWrite03.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite03.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    objWrite03.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite03.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    objWrite03.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite03.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite03.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite03.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite03.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite03.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWrite03.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWrite03.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                objWrite03.Close()

            Finally
                If Not (objWrite03 Is Nothing) Then CType(objWrite03, IDisposable).Dispose()
            End Try

            'GEN relase file
            Dim objWrite04 As IO.StreamWriter = System.IO.File.CreateText(myFilepath + "Wintapi.dll")
            Try
                objWrite04.WriteLine(Mi_Key)
                For m_Key = 0 To 25
                    objWrite04.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite04.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite04.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite04.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite04.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWrite04.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWrite04.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite04.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite04.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite04.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWrite04.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWrite04.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    objWrite04.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    objWrite04.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite04.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite04.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite04.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite04.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWrite04.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWrite04.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite04.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    objWrite04.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite04.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    objWrite04.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite04.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                objWrite04.Close()

            Finally
                If Not (objWrite04 Is Nothing) Then CType(objWrite04, IDisposable).Dispose()
            End Try


        Catch ex As Exception
            ' Any failure, such as an unwritable folder, marks the program as needing activation
            ' rather than reporting the error.
            myActivate = "Y"
        End Try

    End Sub
    ''' <summary>
    ''' Reads the license record in xFile and advances its counter. It decodes the first line,
    ''' exposes the serial through mySN, stops on the "un" or "ok" status, and otherwise rewrites
    ''' the file with the counter raised by one. A missing file or any exception sets myActivate to
    ''' "Y"; a counter past myActivatecount also sets it and is stored as 99.
    ''' </summary>
    Public Sub ReadFile(ByVal xFile As String)
        Try
            Dim mRunning, mCurrent As Integer
            Dim mKey, mFiles, mCharater, mSerial, mDateset As String
            Dim mStatus, mSub, mSave, mOSave, mFSave, mMSave, mLSave, mRunKey As String
            Dim mCount, mChar As Integer

            mRunning = 0
            mKey = ""
            mRunKey = ""
            mCount = 0

            mSub = ""
            mSerial = ""
            mStatus = ""

            mSave = ""
            mOSave = ""
            mFSave = ""
            mMSave = ""
            mLSave = ""

            mDateset = ""


            Dim file As String = "" + myFilepath + "" + xFile

            ' Without the file there is nothing to count, so the program is treated as needing
            ' activation. CreateFile is what produces this file.
            If Not System.IO.File.Exists(file) Then
                myActivate = "Y"

                Exit Sub
            End If

            Dim objReader As IO.StreamReader = IO.File.OpenText(file)
            Try
                ' Only the first line is kept; the ReadLine inside the If reads the second line
                ' and discards it. An empty file leaves mKey as Nothing, and mKey.Length below
                ' then throws into the Catch, which sets myActivate.
                Dim newLine As String = objReader.ReadLine
                If Not newLine Is Nothing Then
                    If mRunning = 0 Then mKey = newLine
                    mRunning = mRunning + 1
                    newLine = objReader.ReadLine
                End If
                objReader.Close()
            Finally
                If Not (objReader Is Nothing) Then CType(objReader, IDisposable).Dispose()
            End Try

            ' Decodes by subtracting 13 from each character code. The slices are recomputed on
            ' every pass over a partly decoded string, but only the values after the final pass
            ' count: counter at 27–28, four serial groups at 29–40, status at 42–43.
            For mCurrent = 1 To mKey.Length
                mCharater = Mid(mKey, mCurrent, 1)
                mChar = AscW(mCharater) - 13

                mRunKey = mRunKey + ChrW(mChar)

                'Get activate data
                mSub = Mid(mRunKey, 27, 2)
                mOSave = Mid(mRunKey, 29, 3)
                mFSave = Mid(mRunKey, 32, 3)
                mMSave = Mid(mRunKey, 35, 3)
                mLSave = Mid(mRunKey, 38, 3)
                mStatus = Mid(mRunKey, 42, 2)
                mSave = Mid(mRunKey, 64, 2)
                mDateset = Mid(mRunKey, 18, 4)
                ' mySN joins the four 3-character groups with hyphens; for example, "092405200703"
                ' becomes "092-405-200-703".
                mySN = mOSave + "-" + mFSave + "-" + mMSave + "-" + mLSave
            Next

            ' Status "un" marks the program unregistered and starts Frm_main.TimerClose with a
            ' 2000 ms interval. It returns without rewriting the file.
            If mStatus = "un" Then
                myUnregis = "Y"
                Frm_main.TimerClose.Interval = 2000
                Frm_main.TimerClose.Enabled = True
                Exit Sub
            End If
            ' Status "ok" returns before the counter is touched, leaving the file as it is. Any
            ' other status falls through to counting.
            If mStatus = "ok" Then
                Exit Sub
            End If
            ' CInt throws on non-numeric counter text, which ends in the Catch. Example: a stored
            ' "05" gives 6. A stored "30" gives 31, which exceeds 30, so myActivate becomes "Y"
            ' and 99 is written; every later read of 99 gives 100 and trips the limit again.
            mCount = CInt(mSub) + 1
            If mCount > myActivatecount Then
                myActivate = "Y"
                mCount = 99
            End If


            ' Pads back to two digits so the counter keeps occupying positions 27–28: 6 becomes
            ' "06", and 12 stays "12".
            If mCount < 10 Then
                mSub = "0" + CStr(mCount)
            Else
                mSub = CStr(mCount)
            End If

            mSerial = mOSave + mFSave + mMSave + mLSave

            ' The rewritten record reuses the prefix and the decoded serial, so mySN stays the
            ' same on the next read. The suffix differs from CreateFile's but begins with the same
            ' hyphen and two letters at positions 41–43.
            mFiles = "ProgrambyPrisarix1999since" + mSub + mSerial + "-noactivate22062520160907"

            mKey = ""
            For mCurrent = 1 To mFiles.Length
                mCharater = Mid(mFiles, mCurrent, 1)
                mChar = AscW(mCharater) + 13

                mKey = mKey + CStr(Chr(mChar))
            Next
            ' CreateText truncates xFile and rewrites it in full. Only xFile is updated here, not
            ' the companion files CreateFile wrote.
            Dim objWrite As IO.StreamWriter = System.IO.File.CreateText(file)
            Try
                objWrite.WriteLine(mKey)
                For mCurrent = 0 To 15
                    objWrite.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    objWrite.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWrite.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWrite.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    objWrite.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    objWrite.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    objWrite.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                Next
                objWrite.Close()
            Finally
                If Not (objWrite Is Nothing) Then CType(objWrite, IDisposable).Dispose()
            End Try



        Catch ex As Exception
            myActivate = "Y"

        End Try


    End Sub
    ''' <summary>
    ''' Rewrites xFile with the counter field set to "99", keeping the decoded serial and using the
    ''' same suffix as ReadFile, then starts Frm_main.TimerClose with a 2000 ms interval. A missing
    ''' file sets myActivate and returns without starting the timer. An exception during reading or
    ''' rewriting sets myActivate and still starts the timer.
    ''' </summary>
    Public Sub ActivateNow(ByVal xFile As String)

        Try

            Dim mRunning, mCurrent As Integer
            Dim mKey, mCharater, mSerial, mDateset As String
            Dim mStatus, mSub, mSave, mOSave, mFSave, mMSave, mLSave, mKeys, mRunKey As String
            Dim mChar As Integer

            mRunning = 0
            mKey = ""
            mRunKey = ""

            mSub = ""
            mSerial = ""
            mStatus = ""

            mSave = ""
            mOSave = ""
            mFSave = ""
            mMSave = ""
            mLSave = ""

            mDateset = ""
            Dim file As String = "" + myFilepath + "" + xFile
            If Not System.IO.File.Exists(file) Then
                myActivate = "Y"

                Exit Sub
            End If


            ' Reads only the first line, as ReadFile does. An empty file leaves mKey as Nothing,
            ' and mKey.Length then throws into the Catch.
            Dim objReader As IO.StreamReader = IO.File.OpenText(file)
            Try
                Dim newLine As String = objReader.ReadLine
                If Not newLine Is Nothing Then
                    If mRunning = 0 Then mKey = newLine
                    mRunning = mRunning + 1
                    newLine = objReader.ReadLine
                End If
                objReader.Close()
            Finally
                If Not (objReader Is Nothing) Then CType(objReader, IDisposable).Dispose()
            End Try

            ' Decoding works as in ReadFile. Only the serial groups carry over into the new
            ' record, since the counter is replaced and the suffix is fixed text.
            For mCurrent = 1 To mKey.Length
                mCharater = Mid(mKey, mCurrent, 1)
                mChar = AscW(mCharater) - 13

                mRunKey = mRunKey + ChrW(mChar)

                mSub = Mid(mRunKey, 27, 2)
                mOSave = Mid(mRunKey, 29, 3)
                mFSave = Mid(mRunKey, 32, 3)
                mMSave = Mid(mRunKey, 35, 3)
                mLSave = Mid(mRunKey, 38, 3)
                mStatus = Mid(mRunKey, 42, 2)
                mSave = Mid(mRunKey, 64, 2)
                mDateset = Mid(mRunKey, 18, 4)
                mySN = mOSave + "-" + mFSave + "-" + mMSave + "-" + mLSave
            Next

            mSerial = mOSave + mFSave + mMSave + mLSave
            ' The counter is "99" here whatever the file held; the rest of the record matches the
            ' one ReadFile writes.
            mKeys = "ProgrambyPrisarix1999since" + "99" + mSerial + "-noactivate22062520160907"
            mKey = ""
            For mCurrent = 1 To mKeys.Length
                mCharater = Mid(mKeys, mCurrent, 1)
                mChar = AscW(mCharater) + 13

                mKey = mKey + CStr(Chr(mChar))
            Next


            'Create file
            Dim objWrite As IO.StreamWriter = System.IO.File.CreateText(file)
            Try
                objWrite.WriteLine(mKey)
                For mCurrent = 0 To 15
                    objWrite.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    objWrite.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWrite.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWrite.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWrite.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWrite.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    objWrite.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    objWrite.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWrite.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    objWrite.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWrite.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                Next
                objWrite.Close()
            Finally
                If Not (objWrite Is Nothing) Then CType(objWrite, IDisposable).Dispose()
            End Try

            ' The timer is started both on success and in the Catch below, so every call that gets
            ' past the file check ends with TimerClose running.
            Frm_main.TimerClose.Interval = 2000
            Frm_main.TimerClose.Enabled = True
            Exit Sub

        Catch ex As Exception
            myActivate = "Y"
            Frm_main.TimerClose.Interval = 2000
            Frm_main.TimerClose.Enabled = True
        End Try



    End Sub
    ''' <summary>
    ''' Returns the time as zero-padded 24-hour "HH:mm:ss"; for example, 9:05:03 gives "09:05:03".
    ''' The SaveLog routines store this value in the Times column.
    ''' </summary>
    Public Function Timenow() As String
        Dim mhour, mmin, msec As String
        If Now.Hour < 10 Then
            mhour = "0" + CStr(Now.Hour)
        Else
            mhour = CStr(Now.Hour)
        End If
        If Now.Minute < 10 Then
            mmin = "0" + CStr(Now.Minute)
        Else
            mmin = CStr(Now.Minute)
        End If
        If Now.Second < 10 Then
            msec = "0" + CStr(Now.Second)
        Else
            msec = CStr(Now.Second)
        End If
        Return mhour + ":" + mmin + ":" + msec

    End Function
    ''' <summary>
    ''' Same padding as Timenow but without seconds; for example, 14:07 gives "14:07".
    ''' </summary>
    Public Function TimenowPlus() As String
        Dim mhour, mmin, mstr As String
        If Now.Hour < 10 Then
            mhour = "0" + CStr(Now.Hour)
        Else
            mhour = CStr(Now.Hour)
        End If
        If Now.Minute < 10 Then
            mmin = "0" + CStr(Now.Minute)
        Else
            mmin = CStr(Now.Minute)
        End If
        mstr = mhour + ":" + mmin

        Return mstr
    End Function
    ''' <summary>
    ''' Looks for an open form whose Name equals FrmName exactly, focuses the first one found and
    ''' returns True. With no match it returns False and focuses nothing.
    ''' </summary>
    Public Function CheckForm(ByVal FrmName As String) As Boolean
        Dim mFrm As Form
        Dim mFormcheck As Boolean = False

        For Each mFrm In My.Application.OpenForms
            If mFrm.Name = FrmName Then
                mFormcheck = True
                mFrm.Focus()
                Exit For
            End If
        Next mFrm
        Return mFormcheck

    End Function
    ''' <summary>
    ''' Looks up the Permission row for the current myUserCode and the given form name, and returns
    ''' its Canopen value in upper case. It returns "Y" when no row exists or when the query fails,
    ''' after showing the error. It replaces the shared myConn and myCmd with fresh provider
    ''' objects, which later users of myCmd inherit.
    ''' </summary>
    Public Function OpenPermission(ByVal FrmNamePermission As String) As String
        Dim mStr As String = ""
        Dim mCanopen As String = "Y"

        ' If myDatabasetype is outside 0–2, the previous myConn and myCmd stay in place and are
        ' reused with myStrConn.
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

        Dim mPUser As String = "@Usercode"
        Dim mPForm As String = "@Formname"
        ' OleDb binds parameters by position, so both placeholders become "?". The values below
        ' must then be added in the SQL's order, user first and form second; the parameter names
        ' matter only to SqlClient and MySql.
        If myDatabasetype = 0 Then
            mPUser = "?"
            mPForm = "?"
        End If

        Try
            With myConn
                ' An open connection is closed before ConnectionString is set, because the string
                ' can only be changed while the connection is closed.
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mStr = ""
            mStr = "Select * From Permission Where Usercode=" & mPUser & " "
            mStr = mStr & "And Formname=" & mPForm
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.Clear()
                ' If(value, "") passes an empty string instead of Nothing, so a missing user code
                ' still gives a valid parameter; it then matches only rows with an empty code.
                .Parameters.AddWithValue("@Usercode", If(myUserCode, ""))
                .Parameters.AddWithValue("@Formname", If(FrmNamePermission, ""))
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            ' Only the first matching row is read. HasRows reports whether the query returned any
            ' row, so a missing permission keeps mCanopen at "Y".
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper

            End If
            myConn.Close()

        Catch exp As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & exp.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        Return mCanopen
    End Function

    ''' <summary>
    ''' Returns the date as unquoted text for the current database type. Type 0 gives "dd/MM/yyyy",
    ''' type 1 "MM/dd/yyyy" and type 2 "yyyy-MM-dd"; for example, 5 March 2024 gives "05/03/2024",
    ''' "03/05/2024" or "2024-03-05". The SaveLog routines wrap it in quotes as the Days value.
    ''' </summary>
    Public Function CheckDate(ByVal inputDate As Date) As String
        Dim mstrdate, mday, mmonth, myear, newstr, newstr2 As String
        Dim myyear As Int32
        newstr = ""
        newstr2 = ""
        ' Format follows the current culture's calendar, so under a Buddhist-era calendar the year
        ' comes out as, for example, 2567. The check below subtracts 543 from any year above 2500,
        ' so 2567 becomes 2024.
        mstrdate = Format(inputDate, "dd/MM/yyyy")
        mday = Mid(mstrdate, 1, 2)
        mmonth = Mid(mstrdate, 4, 2)
        myear = Mid(mstrdate, 7, 4)
        myyear = CInt(myear)
        If myyear > 2500 Then myyear = myyear - 543
        If myDatabasetype = 0 Then
            newstr = mday + "/" + mmonth + "/" + myear

        ElseIf myDatabasetype = 1 Then
            newstr = mmonth + "/" + mday + "/" + CStr(myyear)
        ElseIf myDatabasetype = 2 Then
            newstr = CStr(myyear) + "-" + mmonth + "-" + mday
        Else
            newstr = ""
        End If

        Return newstr
    End Function
    ''' <summary>
    ''' Builds the same parts as CheckDate, ready to paste into SQL as a literal. Type 0 wraps a
    ''' month-first date in #, as #03/05/2024#. Type 1 quotes month-first, as '03/05/2024'. Type 2
    ''' quotes ISO order, as '2024-03-05'.
    ''' </summary>
    Public Function SeekDate(ByVal inputDate As Date) As String
        Dim mstrdate, mday, mmonth, myear, newstr, newstr2 As String
        Dim myyear As Int32

        newstr = ""
        newstr2 = ""
        mstrdate = Format(inputDate, "dd/MM/yyyy")
        mday = Mid(mstrdate, 1, 2)
        mmonth = Mid(mstrdate, 4, 2)
        myear = Mid(mstrdate, 7, 4)
        myyear = CInt(myear)
        If myyear > 2500 Then myyear = myyear - 543
        If myDatabasetype = 0 Then
            newstr = "#" + mmonth + "/" + mday + "/" + CStr(myyear) + "#"
        ElseIf myDatabasetype = 1 Then
            newstr = "'" + mmonth + "/" + mday + "/" + CStr(myyear) + "'"
        ElseIf myDatabasetype = 2 Then
            newstr = "'" + CStr(myyear) + "-" + mmonth + "-" + mday + "'"
        Else
            newstr = ""
        End If

        Return newstr
    End Function
    ''' <summary>
    ''' Like CheckDate, with the time appended. "dd/MM/yyyy HH:mm" is 16 characters, and Mid from
    ''' position 11 keeps " HH:mm" with its leading space, so 5 March 2024 14:30 gives "2024-03-05
    ''' 14:30" for type 2.
    ''' </summary>
    Public Function CheckDateTime(ByVal inputDate As Date) As String
        Dim mstrdate, mday, mmonth, myear, newstr, newstr2 As String
        Dim myyear As Int32
        newstr = ""
        newstr2 = ""
        mstrdate = Format(inputDate, "dd/MM/yyyy HH:mm")
        mday = Mid(mstrdate, 1, 2)
        mmonth = Mid(mstrdate, 4, 2)
        myear = Mid(mstrdate, 7, 4)
        myyear = CInt(myear)
        If myyear > 2500 Then myyear = myyear - 543
        If myDatabasetype = 0 Then
            newstr = mday + "/" + mmonth + "/" + myear + Mid(mstrdate, 11, mstrdate.Length)

        ElseIf myDatabasetype = 1 Then
            newstr = mmonth + "/" + mday + "/" + CStr(myyear) + Mid(mstrdate, 11, mstrdate.Length)
        ElseIf myDatabasetype = 2 Then
            newstr = CStr(myyear) + "-" + mmonth + "-" + mday + Mid(mstrdate, 11, mstrdate.Length)
        Else
            newstr = ""
        End If

        Return newstr
    End Function
    ''' <summary>
    ''' Quoted or #-wrapped form of CheckDateTime for SQL. Type 0 gives #03/05/2024 14:30#, type 1
    ''' '03/05/2024 14:30' and type 2 '2024-03-05 14:30'. Seconds are never included.
    ''' </summary>
    Public Function SeekDateTime(ByVal inputDate As Date) As String
        Dim mstrdate, mday, mmonth, myear, newstr, newstr2 As String
        Dim myyear As Int32
        newstr = ""
        newstr2 = ""
        mstrdate = Format(inputDate, "dd/MM/yyyy HH:mm")
        mday = Mid(mstrdate, 1, 2)
        mmonth = Mid(mstrdate, 4, 2)
        myear = Mid(mstrdate, 7, 4)
        myyear = CInt(myear)
        If myyear > 2500 Then myyear = myyear - 543
        If myDatabasetype = 0 Then
            newstr = "#" + mmonth + "/" + mday + "/" + CStr(myyear) + Mid(mstrdate, 11, mstrdate.Length) + "#"
        ElseIf myDatabasetype = 1 Then
            newstr = "'" + mmonth + "/" + mday + "/" + CStr(myyear) + Mid(mstrdate, 11, mstrdate.Length) + "'"
        ElseIf myDatabasetype = 2 Then
            newstr = "'" + CStr(myyear) + "-" + mmonth + "-" + mday + Mid(mstrdate, 11, mstrdate.Length) + "'"
        Else
            newstr = ""
        End If

        Return newstr
    End Function

    ''' <summary>
    ''' Left-pads inputDigit with zeros to the width in myRunDigit; each later If overrides the
    ''' earlier ones once the number reaches the next power of ten. With width "4": 7 gives "0007",
    ''' 42 gives "0042" and 123 gives "0123". Numbers wider than the width come back unpadded and
    ''' untruncated (12345 with "4" gives "12345"). A width other than "3" to "7" returns "000".
    ''' </summary>
    Public Function RunDigit(ByVal inputDigit As Integer) As String
        Dim newDigit As String = "000"
        If myRunDigit = "3" Then
            newDigit = "00" & inputDigit
            If inputDigit > 9 Then newDigit = "0" & inputDigit
            If inputDigit > 99 Then newDigit = inputDigit
        End If
        If myRunDigit = "4" Then
            newDigit = "000" & inputDigit
            If inputDigit > 9 Then newDigit = "00" & inputDigit
            If inputDigit > 99 Then newDigit = "0" & inputDigit
            If inputDigit > 999 Then newDigit = inputDigit
        End If
        If myRunDigit = "5" Then
            newDigit = "0000" & inputDigit
            If inputDigit > 9 Then newDigit = "000" & inputDigit
            If inputDigit > 99 Then newDigit = "00" & inputDigit
            If inputDigit > 999 Then newDigit = "0" & inputDigit
            If inputDigit > 9999 Then newDigit = inputDigit
        End If
        If myRunDigit = "6" Then
            newDigit = "00000" & inputDigit
            If inputDigit > 9 Then newDigit = "0000" & inputDigit
            If inputDigit > 99 Then newDigit = "000" & inputDigit
            If inputDigit > 999 Then newDigit = "00" & inputDigit
            If inputDigit > 9999 Then newDigit = "0" & inputDigit
            If inputDigit > 99999 Then newDigit = inputDigit
        End If
        If myRunDigit = "7" Then
            newDigit = "000000" & inputDigit
            If inputDigit > 9 Then newDigit = "00000" & inputDigit
            If inputDigit > 99 Then newDigit = "0000" & inputDigit
            If inputDigit > 999 Then newDigit = "000" & inputDigit
            If inputDigit > 9999 Then newDigit = "00" & inputDigit
            If inputDigit > 99999 Then newDigit = "0" & inputDigit
            If inputDigit > 999999 Then newDigit = inputDigit
        End If
        Return newDigit
    End Function
    ''' <summary>
    ''' Spells a money amount in Thai words. With no satang it returns the integer words followed by
    ''' บาทถ้วน; otherwise it returns บาท, the spelled satang and สตางค์. Zero returns an empty
    ''' string. The integer part is handled as up to eight digit positions, from tens of millions
    ''' down to units.
    ''' </summary>
    Public Function ThaiBaht(ByVal BahtStr As Decimal) As String

        Dim MFigure, DSatang, Currency, SubBaht As String
        Dim BahtLength, SatangLength As Integer
        Dim BahtIntPart As Integer
        Dim SatangDecimalPart As Integer
        Dim Pointer, BahtTha, Denominator As Integer
        Dim TBaht, StatusDolar, StrBahtIntPart, TStr, Hun As String
        Dim ValueHun As Integer
        Dim Digit, SatangLengthI As Integer
        Dim SLengty As String
        If BahtStr = 0 Then
            ThaiBaht = ""
            Exit Function
        End If
        ' Splits CStr's text at "." character by character. Digits before the point collect in
        ' StrBahtIntPart, and SatangLength becomes the count of characters left after it, so the
        ' second loop copies exactly those into DSatang. For 1234.50 this gives "1234" and "50".
        MFigure = CStr(BahtStr)

        Currency = Trim(MFigure)
        BahtLength = Currency.Length
        SatangLength = Currency.Length
        StrBahtIntPart = ""
        StatusDolar = "N"
        Pointer = 0
        While BahtLength > 0
            BahtLength = BahtLength - 1
            Pointer = Pointer + 1
            SubBaht = Mid(Currency, Pointer, 1)
            If SubBaht <> "." Then
                StrBahtIntPart = StrBahtIntPart & Mid(Currency, Pointer, 1)
            Else
                SatangLength = BahtLength
                BahtLength = 0
            End If
        End While
        DSatang = ""
        While SatangLength > 0
            SatangLength = SatangLength - 1
            Pointer = Pointer + 1
            DSatang = DSatang & Mid(Currency, Pointer, 1)
        End While
        ' A single decimal digit means tenths, so "5" becomes 50 satang. More than two digits keep
        ' only the first two, so "505" gives 50.
        If StrBahtIntPart.Length = 0 Then
            ValueHun = 0
        Else
            ValueHun = CInt(StrBahtIntPart)
        End If
        If DSatang.Length = 0 Then
            SatangDecimalPart = 0
        ElseIf (DSatang.Length = 1) Then
            SatangDecimalPart = CInt(DSatang & "0")
        ElseIf (DSatang.Length = 2) Then
            SatangDecimalPart = CInt(DSatang)
        ElseIf (DSatang.Length > 2) Then
            SatangDecimalPart = CInt(Mid(DSatang, 1, 2))
        End If
        TBaht = ""
        ' Hun holds up to the first eight digits of the integer part, left-padded with "X" to
        ' eight characters, so each position stands for a fixed place value. For example, 1234
        ' becomes "XXXX1234", with the 1 in position 5, the thousands place.
        Hun = Mid(CStr(ValueHun), 1, 8)
        Denominator = Hun.Length
        If Hun.Length = 7 Then Hun = "X" & ValueHun
        If Hun.Length = 6 Then Hun = "XX" & ValueHun
        If Hun.Length = 5 Then Hun = "XXX" & ValueHun
        If Hun.Length = 4 Then Hun = "XXXX" & ValueHun
        If Hun.Length = 3 Then Hun = "XXXXX" & ValueHun
        If Hun.Length = 2 Then Hun = "XXXXXX" & ValueHun
        If Hun.Length = 1 Then Hun = "XXXXXXX" & ValueHun
        ' Positions 1 and 7 are tens places: a 1 there gives สิบ and a 2 gives ยี่สิบ instead of a
        ' digit word. Position 2 appends ล้าน whenever it holds a digit, even 0, so 10,000,000
        ' reads สิบล้าน. Positions 3 to 6 skip zeros.
        For Pointer = 1 To 8
            If Pointer = 1 Then
                If Mid(Hun, Pointer, 1) <> "X" Then
                    If CInt(Mid(Hun, Pointer, 1)) = 1 Then TBaht = TBaht & "สิบ"
                    If CInt(Mid(Hun, Pointer, 1)) = 2 Then TBaht = TBaht & "ยี่สิบ"
                    If CInt(Mid(Hun, Pointer, 1)) > 2 Then
                        TBaht = TBaht & CheckNum(Mid(Hun, Pointer, 1))
                        TBaht = TBaht & "สิบ"
                    End If
                End If
            End If
            If Pointer = 2 Then
                If Mid(Hun, Pointer, 1) <> "X" Then
                    If CInt(Mid(Hun, Pointer, 1)) = 1 Then
                        ' A millions digit of 1 reads หนึ่ง for amounts below 9,999,999 and เอ็ด
                        ' above. So 1,000,000 gives หนึ่งล้าน and 11,000,000 gives สิบเอ็ดล้าน.
                        If BahtStr < 9999999 Then
                            TBaht = TBaht & "หนึ่ง"
                        Else
                            TBaht = TBaht & "เอ็ด"
                        End If
                    Else
                        TBaht = TBaht & CheckNum(Mid(Hun, Pointer, 1))
                    End If
                    TBaht = TBaht & "ล้าน"
                End If
            End If
            If Pointer = 3 Then
                If Mid(Hun, Pointer, 1) <> "X" Then
                    If Mid(Hun, Pointer, 1) <> "0" Then
                        TBaht = TBaht & CheckNum(Mid(Hun, Pointer, 1))
                        TBaht = TBaht & "แสน"
                    End If
                End If
            End If
            If Pointer = 4 Then
                If Mid(Hun, Pointer, 1) <> "X" Then
                    If Mid(Hun, Pointer, 1) <> "0" Then
                        TBaht = TBaht & CheckNum(Mid(Hun, Pointer, 1))
                        TBaht = TBaht & "หมื่น"
                    End If
                End If
            End If
            If Pointer = 5 Then
                If Mid(Hun, Pointer, 1) <> "X" Then
                    If Mid(Hun, Pointer, 1) <> "0" Then
                        TBaht = TBaht & CheckNum(Mid(Hun, Pointer, 1))
                        TBaht = TBaht & "พัน"
                    End If
                End If
            End If
            If Pointer = 6 Then
                If Mid(Hun, Pointer, 1) <> "X" Then
                    If Mid(Hun, Pointer, 1) <> "0" Then
                        TBaht = TBaht & CheckNum(Mid(Hun, Pointer, 1))
                        TBaht = TBaht & "ร้อย"
                    End If
                End If
            End If
            If Pointer = 7 Then
                If Mid(Hun, Pointer, 1) <> "X" Then
                    If Mid(Hun, Pointer, 1) <> "0" Then
                        If CInt(Mid(Hun, Pointer, 1)) = 1 Then TBaht = TBaht & "สิบ"
                        If CInt(Mid(Hun, Pointer, 1)) = 2 Then TBaht = TBaht & "ยี่สิบ"
                        If CInt(Mid(Hun, Pointer, 1)) > 2 Then
                            TBaht = TBaht & CheckNum(Mid(Hun, Pointer, 1))
                            TBaht = TBaht & "สิบ"
                        End If
                    End If
                End If
            End If
            If Pointer = 8 Then
                If Mid(Hun, Pointer, 1) <> "X" Then
                    If Mid(Hun, Pointer, 1) <> "0" Then
                        ' A units digit of 1 always reads เอ็ด here, so 21 gives ยี่สิบเอ็ด and
                        ' 101 gives หนึ่งร้อยเอ็ด. The checks after the loop turn a lone เอ็ด, for
                        ' exactly one baht, into หนึ่ง.
                        If CInt(Mid(Hun, Pointer, 1)) = 1 Then
                            TBaht = TBaht & "เอ็ด"
                        Else
                            TBaht = TBaht & CheckNum(Mid(Hun, Pointer, 1))
                        End If
                    End If
                End If
            End If
        Next Pointer
        ' Without satang the words end in บาทถ้วน: 21 gives ยี่สิบเอ็ดบาทถ้วน, and 1 gives
        ' หนึ่งบาทถ้วน after the replacement.
        If SatangDecimalPart = 0 Then
            TBaht = TBaht & "บาทถ้วน"
            If TBaht = "เอ็ดบาทถ้วน" Then TBaht = "หนึ่งบาทถ้วน"
            Return (TBaht)
        Else
            TBaht = TBaht & "บาท"
            If TBaht = "เอ็ดบาท" Then TBaht = "หนึ่งบาท"
            ' With satang but no baht, the baht words are dropped entirely. For example, 0.25
            ' returns only ยี่สิบห้าสตางค์.
            If ValueHun = 0 Then TBaht = ""
            Dim STSTR As String
            STSTR = DSatang
            SatangLengthI = STSTR.Length
            ' The satang loop reads DSatang itself, not SatangDecimalPart, and only positions 1
            ' and 2 produce words. "5" gives ห้าสิบ. "01" gives หนึ่ง, because the zero tens digit
            ' adds nothing. "21" gives ยี่สิบเอ็ด, because SatangDecimalPart is above 9.
            For Pointer = 1 To SatangLengthI
                If Pointer = 1 Then
                    If CInt(Mid(STSTR, Pointer, 1)) = 1 Then TBaht = TBaht & "สิบ"
                    If CInt(Mid(STSTR, Pointer, 1)) = 2 Then TBaht = TBaht & "ยี่สิบ"
                    If CInt(Mid(STSTR, Pointer, 1)) > 2 Then
                        TBaht = TBaht & CheckNum(Mid(STSTR, Pointer, 1))
                        TBaht = TBaht & "สิบ"
                    End If
                End If
                If Pointer = 2 Then
                    If CInt(Mid(STSTR, Pointer, 1)) = 1 Then
                        If SatangDecimalPart > 9 Then
                            TBaht = TBaht & "เอ็ด"
                        Else
                            TBaht = TBaht & "หนึ่ง"
                        End If
                    Else
                        TBaht = TBaht & CheckNum(Mid(STSTR, Pointer, 1))
                    End If
                End If
            Next Pointer
            TBaht = TBaht & "สตางค์"
            Return (TBaht)
        End If

    End Function
    ''' <summary>
    ''' Maps a single digit character to its Thai word. "0" and any other text give an empty string,
    ''' which is how ThaiBaht keeps zero digits silent.
    ''' </summary>
    Public Function CheckNum(ByVal CurrStr As String) As String
        If CurrStr = "1" Then Return "หนึ่ง"
        If CurrStr = "2" Then Return "สอง"
        If CurrStr = "3" Then Return "สาม"
        If CurrStr = "4" Then Return "สี่"
        If CurrStr = "5" Then Return "ห้า"
        If CurrStr = "6" Then Return "หก"
        If CurrStr = "7" Then Return "เจ็ด"
        If CurrStr = "8" Then Return "แปด"
        If CurrStr = "9" Then Return "เก้า"
        If CurrStr = "0" Then Return ""
        Return ""
    End Function

    ''' <summary>
    ''' Spells an amount in upper-case English. The integer part is read in three-digit groups with
    ''' THOUSAND, MILLION, BILLION or TRILLION and followed by Currencybig. Then comes the two-digit
    ''' fraction followed by Currencysmall, or " ONLY" when there is no fraction.
    ''' </summary>
    Public Function EngBaht(ByVal EngStr As String, ByVal Currencybig As String, ByVal Currencysmall As String) As String

        Dim Result As String
        Dim Tens, Hundreds, Unitindex As Object
        Dim Tense As String
        Dim Hunds As String
        Dim Units(0 To 9) As String
        Units(2) = " THOUSAND "
        Units(3) = " MILLION "
        Units(4) = " BILLION "
        Units(5) = " TRILLION "
        Result = ""
        Tense = ""
        EngStr = Trim(Str(EngStr))
        ' The text after the point is padded to two digits before spelling, so "1234.5" gives
        ' "50", which is spelled FIFTY.
        Tens = InStr(EngStr, ".")
        If Tens > 0 Then
            Tense = GetTens(Left(Mid(EngStr, Tens + 1) & "00", 2))
            EngStr = Trim(Left(EngStr, Tens - 1))
        End If
        ' Groups are taken three digits at a time from the right. Units(1) is never assigned, so
        ' the lowest group gets no scale word, the second gets THOUSAND, and so on. Groups of 000
        ' add nothing, so 1000000 gives "ONE MILLION ".
        Unitindex = 1
        Do While EngStr <> ""
            Hunds = GetHundreds(Right(EngStr, 3))
            If Hunds <> "" Then Result = Hunds & Units(Unitindex) & Result
            If Len(EngStr) > 3 Then
                EngStr = Left(EngStr, Len(EngStr) - 3)
            Else
                EngStr = ""
            End If
            Unitindex = Unitindex + 1
        Loop

        ' Currencybig is appended with no separator of its own. With " BAHT" and " SATANG", 1234.5
        ' gives "ONE THOUSAND TWO HUNDRED THIRTY FOUR BAHT FIFTY SATANG". An integer part of zero
        ' leaves Result empty, so only Currencybig is used.
        Select Case Result
            Case ""
                Result = Currencybig
            Case "One"
                Result = "One " + Currencybig
            Case Else
                Result = Result + Currencybig
        End Select
        Select Case Tense
            Case ""
                Tense = " ONLY"
            Case "One"
                Tense = " ONE " + Currencysmall
            Case Else
                Tense = " " + Tense + Currencysmall
        End Select
        Return Result & Tense
    End Function
    ''' <summary>
    ''' Spells one group of up to three digits; a group worth zero returns "". Short groups are
    ''' left-padded, so "5" is read as "005" and gives FIVE. A zero tens digit sends the last digit
    ''' straight to GetDigit.
    ''' </summary>
    Public Function GetHundreds(ByVal EngStr) As Object
        Dim Result As String = ""
        If Val(EngStr) = 0 Then Return Result
        EngStr = Right("000" & EngStr, 3)
        If Mid(EngStr, 1, 1) <> "0" Then Result = GetDigit(Mid(EngStr, 1, 1)) & " HUNDRED "
        If Mid(EngStr, 2, 1) <> "0" Then
            Result = Result & GetTens(Mid(EngStr, 2))
        Else
            Result = Result & GetDigit(Mid(EngStr, 3))
        End If
        GetHundreds = Result
    End Function
    ''' <summary>
    ''' Spells a two-character tens-and-units string. 10–19 use the teen words; otherwise the tens
    ''' word, with a trailing space, is followed by the unit digit. So "34" gives "THIRTY FOUR" and
    ''' "05" gives "FIVE".
    ''' </summary>
    Public Function GetTens(ByVal TensText) As Object
        Dim Result As String
        Result = ""
        If Val(Left(TensText, 1)) = 1 Then
            Select Case Val(TensText)
                Case 10 : Result = "TEN"
                Case 11 : Result = "ELEVEN"
                Case 12 : Result = "TWELVE"
                Case 13 : Result = "THIRTEEN"
                Case 14 : Result = "FOURTEEN"
                Case 15 : Result = "FIFTEEN"
                Case 16 : Result = "SIXTEEN"
                Case 17 : Result = "SEVENTEEN"
                Case 18 : Result = "EIGHTEEN"
                Case 19 : Result = "NINETEEN"
                Case Else
            End Select
        Else
            Select Case Val(Left(TensText, 1))
                Case 2 : Result = "TWENTY "
                Case 3 : Result = "THIRTY "
                Case 4 : Result = "FORTY "
                Case 5 : Result = "FIFTY "
                Case 6 : Result = "SIXTY "
                Case 7 : Result = "SEVENTY "
                Case 8 : Result = "EIGHTY "
                Case 9 : Result = "NINETY "
                Case Else
            End Select
            Result = Result & GetDigit _
                (Right(TensText, 1))
        End If
        GetTens = Result
    End Function
    ''' <summary>
    ''' Returns the word for digits 1–9, and an empty string for 0 or anything else Val reads.
    ''' </summary>
    Public Function GetDigit(ByVal Digit) As Object
        Select Case Val(Digit)
            Case 1 : GetDigit = "ONE"
            Case 2 : GetDigit = "TWO"
            Case 3 : GetDigit = "THREE"
            Case 4 : GetDigit = "FOUR"
            Case 5 : GetDigit = "FIVE"
            Case 6 : GetDigit = "SIX"
            Case 7 : GetDigit = "SEVEN"
            Case 8 : GetDigit = "EIGHT"
            Case 9 : GetDigit = "NINE"
            Case Else : GetDigit = ""
        End Select
    End Function

    ''' <summary>
    ''' Scans data rows from StartRowHandle for rows where every listed column equals the matching
    ''' entry in Values and is not blank, and returns the handle of the second such row. With zero
    ''' or one match it returns Integer.MinValue, so it reports a repeat of the given values, not
    ''' their first occurrence.
    ''' </summary>
    Public Function LocateRowByMultipleValues(ByVal View As ColumnView, ByVal Columns() As GridColumn, ByVal Values() As Object, ByVal StartRowHandle As Integer) As Integer
        Dim vals As Object
        Dim dataRowCount As Integer
        Dim isFound As Boolean
        Dim result As Integer
        Dim currencyval As String

        ' Mismatched array lengths also return Integer.MinValue, the same value as "not found", so
        ' callers cannot tell the two cases apart.
        If Columns.Length <> Values.Length Then Return Integer.MinValue
        ' Card views use RowCount. Grid views use DataRowCount, which counts data rows only,
        ' without group rows.
        If TypeOf View Is CardView Then
            dataRowCount = View.RowCount
        Else
            dataRowCount = CType(View, GridView).DataRowCount
        End If

        result = 0

        For i As Integer = StartRowHandle To dataRowCount - 1
            isFound = True

            For columnIndex As Integer = 0 To Columns.Length - 1
                vals = View.GetRowCellValue(i, Columns(columnIndex))
                ' Equals compares the cell object with the value as objects, so their types must
                ' agree: an Integer cell does not equal the string "5".
                If Not vals.Equals(Values(columnIndex)) Then isFound = False
                currencyval = Trim(View.GetRowCellValue(i, Columns(columnIndex)))
                If currencyval.Length = 0 Then isFound = False
            Next

            ' Example: with StartRowHandle 0 and matches at rows 2 and 6, the result is 6. A
            ' single match at row 2 returns Integer.MinValue.
            If isFound Then
                result = result + 1
                If result > 1 Then Return i
            End If

        Next
        Return Integer.MinValue
    End Function
    ''' <summary>
    ''' Shows "TH" in Frm_main.LangStatus when the current input language's layout name starts with
    ''' "T", and "EN" otherwise. The loop assigns the current layout name on every pass, so the
    ''' outcome depends on that name whenever any input language is installed.
    ''' </summary>
    Public Sub ShowLang()
        Dim mLang As String = ""
        For Each mLayout As InputLanguage In InputLanguage.InstalledInputLanguages
            mLang = Trim(InputLanguage.CurrentInputLanguage.LayoutName)

        Next
        If Mid(mLang, 1, 1) = "T" Then
            Frm_main.LangStatus.Text = "TH"
        Else
            Frm_main.LangStatus.Text = "EN"
        End If
    End Sub
    ''' <summary>
    ''' Returns the character two places after the last "[" in the trimmed text, which skips the
    ''' space in the suffix SetMode writes. "Item [ Add mode ]" gives "A", "Item [ Edit mode ]"
    ''' gives "E", and text without "[" gives "". A "[" in the last position is not examined.
    ''' </summary>
    Public Function ChkMode(ByVal mChkmode As String) As String
        Dim mLen, mCountapo, mCountbig As Integer
        Dim mChr As String
        mChr = ""

        mLen = Trim(mChkmode).Length
        If mLen = 0 Then
            Return mChr
        End If
        For mCountapo = 1 To mLen - 1
            If Mid(Trim(mChkmode), mCountapo, 1) = "[" Then
                mChr = Mid(Trim(mChkmode), mCountapo + 2, 1)
            End If
        Next mCountapo

        ChkMode = mChr
    End Function
    ''' <summary>
    ''' Toggles the mode suffix. A current "A" produces the Edit suffix; anything else, including no
    ''' suffix, produces the Add suffix. The base text comes from ShowFormText, so "Item [ Add mode
    ''' ]" becomes "Item [ Edit mode ]".
    ''' </summary>
    Public Function SwitchMode(ByVal mFrmText As String) As String
        Dim mLen, mCountapo, mCountbig As Integer
        Dim mChr, mOutstr As String
        mChr = ""
        mOutstr = ""
        mLen = Trim(mFrmText).Length
        If mLen = 0 Then
            Return mOutstr
        End If

        For mCountapo = 1 To mLen - 1
            If Mid(Trim(mFrmText), mCountapo, 1) = "[" Then
                mChr = Mid(Trim(mFrmText), mCountapo + 2, 1)
            End If
        Next mCountapo
        If mChr = "A" Then
            mOutstr = ShowFormText(mFrmText) + Space(1) + "[ Edit mode ]"
        Else
            mOutstr = ShowFormText(mFrmText) + Space(1) + "[ Add mode ]"
        End If
        Return mOutstr
    End Function
    ''' <summary>
    ''' Sets the suffix directly: mSetMode exactly "Add" gives " [ Add mode ]", and any other value
    ''' gives " [ Edit mode ]". The scan for the current mode has no effect on the result.
    ''' </summary>
    Public Function SetMode(ByVal mFrmText As String, ByVal mSetMode As String) As String
        Dim mLen, mCountapo, mCountbig As Integer
        Dim mChr, mOutstr As String
        mChr = ""
        mOutstr = ""
        mLen = Trim(mFrmText).Length
        If mLen = 0 Then
            Return mOutstr
        End If

        For mCountapo = 1 To mLen - 1
            If Mid(Trim(mFrmText), mCountapo, 1) = "[" Then
                mChr = Mid(Trim(mFrmText), mCountapo + 2, 1)
            End If
        Next mCountapo
        If mSetMode = "Add" Then
            mOutstr = ShowFormText(mFrmText) + Space(1) + "[ Add mode ]"
        Else
            mOutstr = ShowFormText(mFrmText) + Space(1) + "[ Edit mode ]"
        End If
        Return mOutstr
    End Function
    ''' <summary>
    ''' Returns the trimmed text with the mode suffix removed, cutting two characters before the
    ''' last "[" so both the bracket and the space before it go. In "Customer [ Add mode ]" the "["
    ''' is at position 10, so Mid(1, 8) gives "Customer". Text without "[" comes back trimmed.
    ''' </summary>
    Public Function ShowFormText(ByVal mFormText As String) As String
        Dim mLen, mCountapo, mCountbig As Integer
        Dim mChr, mOutstr As String
        mChr = ""
        mOutstr = Trim(mFormText)

        mLen = Trim(mFormText).Length
        If mLen = 0 Then
            Return ""
        End If

        For mCountapo = 1 To mLen - 1
            If Mid(Trim(mFormText), mCountapo, 1) = "[" Then
                mOutstr = Mid(Trim(mFormText), 1, mCountapo - 2)
            End If
        Next mCountapo

        Return mOutstr
    End Function
    ''' <summary>
    ''' Counts grid rows whose mFieldname cell equals mCheckValue, walking the rows by moving the
    ''' focused row from the first one. It reports a duplicate only when the count exceeds one,
    ''' because the row holding the checked value is itself counted. The originally focused row is
    ''' restored at the end.
    ''' </summary>
    Public Function CheckDup(ByVal mCheckValue As String, ByVal mFieldname As String, ByVal ShowGrid As GridView) As Boolean
        Dim mCount01, mDupcount As Integer
        Dim mDupstate As Boolean = False
        Dim mFocus As Integer

        mFocus = ShowGrid.FocusedRowHandle
        mCount01 = 0
        mDupstate = False
        mDupcount = 0
        ' MoveFirst and MoveNext change the grid's focused row, so any focus-change handling on
        ' the grid runs for each row during the scan.
        ShowGrid.MoveFirst()
        For mCount01 = 0 To ShowGrid.RowCount - 1
            ' Blank cells are skipped, so an empty mCheckValue never counts as a duplicate.
            If Trim(CStr(ShowGrid.GetFocusedRowCellValue(mFieldname))).Length > 0 Then
                If mCheckValue = ShowGrid.GetFocusedRowCellValue(mFieldname) Then
                    mDupcount = mDupcount + 1
                End If

            End If
            ShowGrid.MoveNext()
        Next
        If mDupcount > 1 Then
            mDupstate = True
        End If
        ShowGrid.FocusedRowHandle = mFocus

        Return mDupstate

    End Function
    ''' <summary>
    ''' Inserts one Programlog row through the caller's OleDb connection and transaction, so the
    ''' entry commits or rolls back with the caller's work. Days and Times are written as quoted
    ''' literals from CheckDate(Now) and Timenow(); the other six values are parameters.
    ''' </summary>
    Public Sub SaveLogAccess(ByVal mFormtext As String, ByVal mFormname As String, ByVal mRefdoc As String, ByVal mEventdata As String, ByVal mComments As String, ByVal LogConn As OleDbConnection, ByVal LogCmd As OleDbCommand, ByVal LogTr As OleDbTransaction)
        Dim mstr, mSystemevent As String


        ' The event text is the form caption without its mode suffix, so "Customer [ Add mode ]"
        ' is logged as "Customer".
        mSystemevent = ShowFormText(mFormtext)
        mstr = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode,Comments)"
        mstr = mstr + " Values (?,"
        mstr = mstr + "?,"
        mstr = mstr + "?,"
        mstr = mstr + "'" & CheckDate(Now) & "',"
        mstr = mstr + "'" & Timenow() & "',"
        mstr = mstr + "?,"
        mstr = mstr + "?,"
        mstr = mstr + "?)"
        With LogCmd
            .CommandType = CommandType.Text
            .CommandText = mstr
            .Connection = LogConn
            .Transaction = LogTr
            .Parameters.Clear()
            ' OleDb binds "?" by position and ignores these names. The six values must therefore
            ' stay in the INSERT's column order: Systemevent, Formname, Refdoc, then Eventdata,
            ' Usercode, Comments.
            .Parameters.AddWithValue("@Systemevent", mSystemevent)
            .Parameters.AddWithValue("@Formname", If(mFormname, ""))
            .Parameters.AddWithValue("@Refdoc", If(mRefdoc, ""))
            .Parameters.AddWithValue("@Eventdata", If(mEventdata, ""))
            .Parameters.AddWithValue("@Usercode", If(myUserCode, ""))
            .Parameters.AddWithValue("@Comments", If(mComments, ""))
            .ExecuteNonQuery()
            .Parameters.Clear()
        End With

    End Sub
    ''' <summary>
    ''' Same insert as SaveLogAccess for SqlClient. It uses named parameters, so the order in which
    ''' they are added does not matter; Days takes CheckDate's month-first form when myDatabasetype
    ''' is 1.
    ''' </summary>
    Public Sub SaveLogSQLServer(ByVal mFormtext As String, ByVal mFormname As String, ByVal mRefdoc As String, ByVal mEventdata As String, ByVal mComments As String, ByVal LogConn As SqlConnection, ByVal LogCmd As SqlCommand, ByVal LogTr As SqlTransaction)
        Dim mstr, mSystemevent As String


        mSystemevent = ShowFormText(mFormtext)
        mstr = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode,Comments)"
        mstr = mstr + " Values (@Systemevent,"
        mstr = mstr + "@Formname,"
        mstr = mstr + "@Refdoc,"
        mstr = mstr + "'" & CheckDate(Now) & "',"
        mstr = mstr + "'" & Timenow() & "',"
        mstr = mstr + "@Eventdata,"
        mstr = mstr + "@Usercode,"
        mstr = mstr + "@Comments)"
        With LogCmd
            .CommandType = CommandType.Text
            .CommandText = mstr
            .Connection = LogConn
            .Transaction = LogTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Systemevent", mSystemevent)
            .Parameters.AddWithValue("@Formname", If(mFormname, ""))
            .Parameters.AddWithValue("@Refdoc", If(mRefdoc, ""))
            .Parameters.AddWithValue("@Eventdata", If(mEventdata, ""))
            .Parameters.AddWithValue("@Usercode", If(myUserCode, ""))
            .Parameters.AddWithValue("@Comments", If(mComments, ""))
            .ExecuteNonQuery()
            .Parameters.Clear()
        End With

    End Sub
    ''' <summary>
    ''' MySql version with named parameters; Days takes CheckDate's year-first form when
    ''' myDatabasetype is 2. Like the other two, it runs inside the caller's transaction and neither
    ''' opens nor closes the connection.
    ''' </summary>
    Public Sub SaveLogMySQL(ByVal mFormtext As String, ByVal mFormname As String, ByVal mRefdoc As String, ByVal mEventdata As String, ByVal mComments As String, ByVal LogConn As MySqlConnection, ByVal LogCmd As MySqlCommand, ByVal LogTr As MySqlTransaction)
        Dim mstr, mSystemevent As String


        mSystemevent = ShowFormText(mFormtext)
        mstr = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode,Comments)"
        mstr = mstr + " Values (@Systemevent,"
        mstr = mstr + "@Formname,"
        mstr = mstr + "@Refdoc,"
        mstr = mstr + "'" & CheckDate(Now) & "',"
        mstr = mstr + "'" & Timenow() & "',"
        mstr = mstr + "@Eventdata,"
        mstr = mstr + "@Usercode,"
        mstr = mstr + "@Comments)"
        With LogCmd
            .CommandType = CommandType.Text
            .CommandText = mstr
            .Connection = LogConn
            .Transaction = LogTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Systemevent", mSystemevent)
            .Parameters.AddWithValue("@Formname", If(mFormname, ""))
            .Parameters.AddWithValue("@Refdoc", If(mRefdoc, ""))
            .Parameters.AddWithValue("@Eventdata", If(mEventdata, ""))
            .Parameters.AddWithValue("@Usercode", If(myUserCode, ""))
            .Parameters.AddWithValue("@Comments", If(mComments, ""))
            .ExecuteNonQuery()
            .Parameters.Clear()
        End With

    End Sub
    ''' <summary>
    ''' Applies one translation record to a tab page caption, a direct child control's Text, or a
    ''' tooltip. ShowValue holds the six fields of a language-file line: tag, control name, parent
    ''' name, Thai text, English text and other text, and myLanguage picks one of the last three.
    ''' The first matching control ends the search. Records with no control name, or no text for the
    ''' current language, change nothing.
    ''' </summary>
    Public Sub ShowLangText(ByVal mCurrentForm As Form, ByVal mTabControl As TabControl, ByVal mCurrentToolTip As ToolTip, ByVal ShowValue() As String)
        Dim mfrm, mctl, mfiles, mshow, mTh, mEn, mOt, lname As String
        Dim mps As Integer
        Dim mChkctl, mTabs, mrDTabs As Object
        Try
            mfrm = Trim(ShowValue(0)) : mctl = Trim(ShowValue(1)) : mfiles = Trim(ShowValue(2))
            lname = Trim(ShowValue(3)) : mEn = Trim(ShowValue(4)) : mOt = Trim(ShowValue(5))
            mshow = ""
            If mctl.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mshow = lname
            If myLanguage = "EN" Then mshow = mEn
            If myLanguage = "OT" Then mshow = mOt
            If Trim(mshow).Length = 0 Then Exit Sub
            For mps = 0 To mTabControl.Controls.Count - 1
                mChkctl = mTabControl.Controls(mps)
                If TypeOf mChkctl Is TabPage Then
                    ' TAB and TAB2 records name a tab page. Only the pages of the given
                    ' mTabControl are searched, not nested tab controls.
                    If mfrm = "TAB" Then
                        If mTabControl.Controls(mps).Name = mctl Then
                            mTabControl.Controls(mps).Text = mshow
                            Exit Sub
                        End If
                    End If
                    If mfrm = "TAB2" Then
                        If mTabControl.Controls(mps).Name = mctl Then
                            mTabControl.Controls(mps).Text = mshow
                            Exit Sub
                        End If
                    End If
                    ' Other tags are looked up among each page's direct children only, so a
                    ' control inside a GroupBox or Panel is not found here. TOT and TOT2 set the
                    ' tooltip; every other tag sets Text.
                    For mrDTabs = 0 To mChkctl.Controls.Count - 1
                        mTabs = mChkctl.Controls(mrDTabs)
                        If mTabs.Name = mctl Then
                            If mfrm = "TOT" Then
                                mCurrentToolTip.SetToolTip(mTabs, mshow)
                                Exit Sub
                            End If
                            If mfrm = "TOT2" Then
                                mCurrentToolTip.SetToolTip(mTabs, mshow)
                                Exit Sub
                            End If
                            mTabs.Text = mshow
                            Exit Sub
                        End If
                    Next mrDTabs
                End If
            Next mps
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' With an empty parent field (field 2), sets Text on every direct page child named in field 1,
    ''' across all pages. With a parent field, it finds the GroupBox of that name and sets the
    ''' matching children inside it, as listed by the RBT records, stopping after the first such
    ''' GroupBox.
    ''' </summary>
    Public Sub ShowLangRadio(ByVal mCurrentForm As Form, ByVal mTabControl As TabControl, ByVal ShowValue() As String)
        Dim mfrm, mctl, mfiles, mshow, mgrb, mTh, mEn, mOt, lname As String
        Dim mps As Integer
        Dim mChkctl, mTabs, mTabIdx, mrDTabs As Object
        Try
            mfrm = Trim(ShowValue(0)) : mctl = Trim(ShowValue(1)) : mfiles = Trim(ShowValue(2))
            lname = Trim(ShowValue(3)) : mEn = Trim(ShowValue(4)) : mOt = Trim(ShowValue(5))
            mshow = ""
            If mctl.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mshow = lname
            If myLanguage = "EN" Then mshow = mEn
            If myLanguage = "OT" Then mshow = mOt
            If Trim(mshow).Length = 0 Then Exit Sub
            If mfiles.Length = 0 Then
                For mps = 0 To mTabControl.Controls.Count - 1
                    mChkctl = mTabControl.Controls(mps)
                    If TypeOf mChkctl Is TabPage Then
                        For mTabIdx = 0 To mChkctl.Controls.Count - 1
                            mTabs = mChkctl.Controls(mTabIdx)
                            If mTabs.Name = mctl Then
                                mTabs.Text = mshow
                            End If

                        Next mTabIdx
                    End If
                Next mps
            Else

                For mps = 0 To mTabControl.Controls.Count - 1
                    mChkctl = mTabControl.Controls(mps)
                    If TypeOf mChkctl Is TabPage Then
                        For mTabIdx = 0 To mChkctl.Controls.Count - 1
                            mTabs = mChkctl.Controls(mTabIdx)
                            If TypeOf mTabs Is GroupBox Then
                                If mTabs.Name = mfiles Then
                                    For mrDTabs = 0 To mTabs.Controls.Count - 1
                                        If mTabs.Controls(mrDTabs).Name = mctl Then
                                            mTabs.Controls(mrDTabs).Text = mshow
                                        End If
                                    Next mrDTabs
                                    Exit Sub
                                End If
                            End If
                        Next mTabIdx
                    End If
                Next mps

            End If
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Appends the translated text as a new item of the named ComboBox among the direct page
    ''' children. Each CMB record adds one item, so the items end up in record order after any
    ''' already present.
    ''' </summary>
    Public Sub ShowLangCombo(ByVal mCurrentForm As Form, ByVal mTabControl As TabControl, ByVal ShowValue() As String)
        Dim mfrm, mctl, mfiles, mshow, mTh, mEn, mOt, lname As String
        Dim mps As Integer
        Dim mChkctl, mTabs, mrDTabs As Object
        Try
            mfrm = Trim(ShowValue(0)) : mctl = Trim(ShowValue(1)) : mfiles = Trim(ShowValue(2))
            lname = Trim(ShowValue(3)) : mEn = Trim(ShowValue(4)) : mOt = Trim(ShowValue(5))
            mshow = ""
            If mctl.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mshow = lname
            If myLanguage = "EN" Then mshow = mEn
            If myLanguage = "OT" Then mshow = mOt
            If Trim(mshow).Length = 0 Then Exit Sub
            For mps = 0 To mTabControl.Controls.Count - 1
                mChkctl = mTabControl.Controls(mps)
                If TypeOf mChkctl Is TabPage Then
                    For mrDTabs = 0 To mChkctl.Controls.Count - 1
                        mTabs = mChkctl.Controls(mrDTabs)
                        If TypeOf mTabs Is ComboBox Then
                            If mTabs.Name = mctl Then
                                mTabs.Items.Add(mshow)
                                Exit Sub
                            End If
                        End If
                    Next mrDTabs
                End If
            Next mps
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Searches every ToolStrip placed directly on the form. A button named in field 1 gets the
    ''' text as Text for tag "TST", and as ToolTipText for any other tag, such as the TSP records.
    ''' All matching buttons are updated.
    ''' </summary>
    Public Sub ShowLangToolStrip(ByVal mCurrentForm As Form, ByVal ShowValue() As String)
        Dim mfrm, mctl, mfiles, mshow, mTh, mEn, mOt, lname As String
        Dim mps As Integer
        Try
            mfrm = Trim(ShowValue(0)) : mctl = Trim(ShowValue(1)) : mfiles = Trim(ShowValue(2))
            lname = Trim(ShowValue(3)) : mEn = Trim(ShowValue(4)) : mOt = Trim(ShowValue(5))
            mshow = ""
            If mctl.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mshow = lname
            If myLanguage = "EN" Then mshow = mEn
            If myLanguage = "OT" Then mshow = mOt
            If Trim(mshow).Length = 0 Then Exit Sub
            For mps = 0 To mCurrentForm.Controls.Count - 1
                If TypeOf mCurrentForm.Controls(mps) Is ToolStrip Then
                    Dim mStriptool As ToolStrip = CType(mCurrentForm.Controls(mps), ToolStrip)
                    For Each mTabs As Object In mStriptool.Items
                        If TypeOf mTabs Is ToolStripButton Then
                            Dim mstripbtn As ToolStripButton = CType(mTabs, ToolStripButton)
                            If mstripbtn.Name = mctl Then
                                If mfrm = "TST" Then
                                    mstripbtn.Text = mshow
                                Else
                                    mstripbtn.ToolTipText = mshow
                                End If

                            End If
                        End If
                    Next mTabs

                End If
            Next mps
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the form caption from the text for myLanguage, even when that text is empty. A
    ''' myLanguage outside TH, EN and OT leaves the caption unchanged.
    ''' </summary>
    Public Sub ShowLangForm(ByVal mCurrentForm As Form, ByVal ShowValue() As String)
        Dim mfrm, mctl, mfiles, mshow, mTh, mEn, mOt, lname As String
        Try
            mfrm = Trim(ShowValue(0)) : mctl = Trim(ShowValue(1)) : mfiles = Trim(ShowValue(2))
            lname = Trim(ShowValue(3)) : mEn = Trim(ShowValue(4)) : mOt = Trim(ShowValue(5))
            mshow = ""
            If mctl.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mCurrentForm.Text = lname
            If myLanguage = "EN" Then mCurrentForm.Text = mEn
            If myLanguage = "OT" Then mCurrentForm.Text = mOt
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the text for myLanguage when mMSGType equals the record's field 1, and an empty
    ''' string otherwise. For example, with myLanguage "EN", the MSG,DEL record and mMSGType "DEL",
    ''' it returns "Do you want to delete data ?". A ShowValue array shorter than six throws into
    ''' the Catch, which shows a message box and returns "".
    ''' </summary>
    Public Function ShowLangMSG(ByVal mMSGType As String, ByVal ShowValue() As String) As String
        Dim mfrm, mctl, mfiles, mshow, mTh, mEn, mOt, mOutput, lname As String
        Try
            mOutput = ""
            mfrm = Trim(ShowValue(0)) : mctl = Trim(ShowValue(1)) : mfiles = Trim(ShowValue(2))
            lname = Trim(ShowValue(3)) : mEn = Trim(ShowValue(4)) : mOt = Trim(ShowValue(5))
            mshow = ""
            If mctl.Length = 0 Then mOutput = ""
            If myLanguage = "TH" Then mshow = lname
            If myLanguage = "EN" Then mshow = mEn
            If myLanguage = "OT" Then mshow = mOt
            If Trim(mshow).Length = 0 Then mOutput = ""
            If mMSGType = mctl Then
                mOutput = mshow
            End If
            ShowLangMSG = mOutput

        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ShowLangMSG = ""
        End Try
    End Function
    ''' <summary>
    ''' Sets the caption of the column whose field name equals field 2 of the record. If no column
    ''' has that field name, ColumnByFieldName returns Nothing, the assignment throws, and the Catch
    ''' shows the error box.
    ''' </summary>
    Public Sub ShowLangGrid(ByVal mCurrentForm As Form, ByVal mGridView As GridView, ByVal ShowValue() As String)
        Dim mfrm, mctl, mfiles, mshow, mTh, mEn, mOt, lname As String
        Try
            mfrm = Trim(ShowValue(0)) : mctl = Trim(ShowValue(1)) : mfiles = Trim(ShowValue(2))
            lname = Trim(ShowValue(3)) : mEn = Trim(ShowValue(4)) : mOt = Trim(ShowValue(5))
            mshow = ""
            If mctl.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mshow = lname
            If myLanguage = "EN" Then mshow = mEn
            If myLanguage = "OT" Then mshow = mOt
            If Trim(mshow).Length = 0 Then Exit Sub

            mGridView.Columns.ColumnByFieldName(mfiles).Caption = mshow
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Appends one "Name,Text,," line to Language\Formlist.ns under the startup folder. AppendText
    ''' creates the file if needed but not the Language folder, and any failure is shown in a
    ''' message box.
    ''' </summary>
    Private Sub CreateFormList(ByVal mForm As Form)
        Try
            Dim FileName As String = Application.StartupPath & "\Language\Formlist.ns"

            Dim w As IO.StreamWriter = System.IO.File.AppendText(FileName)
            w.WriteLine(mForm.Name & "," & mForm.Text & ",,")
            w.Flush()
            ' Close the writer and underlying file.
            w.Close()
        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Writes Language\&lt;form name&gt;.ns once per form, listing its translatable captions as
    ''' six-field records the ShowLang helpers read: tag, control name, parent, current text, then
    ''' two empty translation slots. An existing file is never overwritten, so edits made to it
    ''' survive.
    ''' </summary>
    Public Sub CreateLanguageFileNoGrid(ByVal mCurrentForm As Form, ByVal mTabControl As TabControl)
        Dim FileName As String = Application.StartupPath & "\Language\" & mCurrentForm.Name & ".ns"
        If System.IO.File.Exists(FileName) Then
            Exit Sub
        End If

        ' The form is added to Formlist.ns only when its own file is new, so each form is listed
        ' there once as long as its file is kept.
        CreateFormList(mCurrentForm)

        ' CreateText runs before the Try, so a missing Language folder throws to the caller. An
        ' exception later inside the Try leaves a partly written file, which the existence check
        ' above then keeps from being regenerated.
        Dim w As IO.StreamWriter = System.IO.File.CreateText(FileName)

        Try
            Dim mContorls, mTabs, mChkctl As Object
            Dim mTabcontl As TabControl
            Dim mlabels As Label
            Dim mbtns As Button
            Dim mToolTip01 As ToolTip
            Dim mCMBbox As ComboBox
            Dim ItemCount As Object
            Dim mGrBox As GroupBox
            Dim mRDb As RadioButton
            Dim mCHb As CheckBox
            Dim mrDTabs As Object
            Dim mStriptool As ToolStrip
            Dim mstripbtn As ToolStripButton
            Dim mitem As ToolStripItem
            Dim mps, rps As Integer
            w.WriteLine("FRM," & mCurrentForm.Name & ",," & mCurrentForm.Text & ",,")
            ' Only controls placed directly on the form are examined, namely TabControls and
            ' ToolStrips. Each tab page gets a TAB record with the TabControl's name as parent,
            ' followed by the page's direct children.
            For Each mContorls In mCurrentForm.Controls
                If TypeOf mContorls Is TabControl Then
                    mTabcontl = CType(mContorls, TabControl)
                    For mps = 0 To mTabcontl.Controls.Count - 1
                        w.WriteLine("TAB," & mTabcontl.Controls(mps).Name & "," & mTabcontl.Name & "," & mTabcontl.Controls(mps).Text & ",,")
                        mChkctl = mTabcontl.Controls(mps)
                        If TypeOf mChkctl Is TabPage Then
                            For mrDTabs = 0 To mChkctl.Controls.Count - 1
                                mTabs = mChkctl.Controls(mrDTabs)
                                If TypeOf mTabs Is Label Then
                                    mlabels = CType(mTabs, Label)
                                    ' Line breaks are removed so a multi-line label stays on one
                                    ' record line.
                                    w.WriteLine("LAB," & mlabels.Name & ",," & Replace(mlabels.Text, vbCrLf, "") & ",,")
                                End If
                                If TypeOf mTabs Is Button Then
                                    mbtns = CType(mTabs, Button)
                                    w.WriteLine("BTN," & mbtns.Name & ",," & mbtns.Text & ",,")

                                    ' A newly created ToolTip holds no tips, so this TOT record
                                    ' always carries empty text.
                                    mToolTip01 = New ToolTip()
                                    w.WriteLine("TOT," & mbtns.Name & ",," & mToolTip01.GetToolTip(mbtns) & ",,")
                                End If

                                If TypeOf mTabs Is ComboBox Then
                                    mCMBbox = CType(mTabs, ComboBox)
                                    For Each ItemCount In mCMBbox.Items
                                        w.WriteLine("CMB," & mCMBbox.Name & ",," & ItemCount.ToString & ",,")
                                    Next ItemCount
                                End If

                                If TypeOf mTabs Is GroupBox Then
                                    mGrBox = CType(mTabs, GroupBox)
                                    w.WriteLine("GRB," & mGrBox.Name & ",," & mGrBox.Text & ",,")
                                    For rps = 0 To mGrBox.Controls.Count - 1
                                        ' Every child of the GroupBox is listed as RBT with the
                                        ' GroupBox name as parent, which is how ShowLangRadio
                                        ' finds it again.
                                        w.WriteLine("RBT," & mGrBox.Controls(rps).Name & "," & mGrBox.Name & "," & Replace(mGrBox.Controls(rps).Text, vbCrLf, "") & ",,")
                                    Next rps
                                End If
                                If TypeOf mTabs Is CheckBox Then
                                    mCHb = CType(mTabs, CheckBox)
                                    w.WriteLine("CHB," & mCHb.Name & ",," & mCHb.Text & ",,")
                                End If
                            Next mrDTabs
                        End If
                    Next mps

                End If
                If TypeOf mContorls Is ToolStrip Then
                    mStriptool = CType(mContorls, ToolStrip)
                    For Each mitem In mStriptool.Items
                        If TypeOf mitem Is ToolStripButton Then
                            mstripbtn = CType(mitem, ToolStripButton)
                            w.WriteLine("TST," & mstripbtn.Name & ",," & mstripbtn.Text & ",,")
                            w.WriteLine("TSP," & mstripbtn.Name & ",," & mstripbtn.ToolTipText & ",,")
                        End If
                    Next mitem

                End If

            Next mContorls
            ' These fixed MSG records carry both Thai and English text. Their codes ADD, EDT, DEL,
            ' WAN, NFD, DUP, ERR and NDB sit in field 1, where ShowLangMSG compares mMSGType.
            w.WriteLine("MSG,ADD,,ต้องการบันทึกข้อมูลนี้หรือไม่ ?,Do you want to save data ?,")
            w.WriteLine("MSG,EDT,,ต้องการแก้ไขข้อมูลนี้หรือไม่ ?,Do you want to edit data ?,")
            w.WriteLine("MSG,DEL,,ต้องการลบข้อมูลนี้หรือไม่ ?,Do you want to delete data ?,")
            w.WriteLine("MSG,WAN,,ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !,No input data please check !,")
            w.WriteLine("MSG,NFD,,ไม่พบข้อมูลโปรดตรวจสอบ !,Not found data !,")
            w.WriteLine("MSG,DUP,,ข้อมูลซ้ำโปรดตรวจสอบ !,Data duplicate please check !,")
            w.WriteLine("MSG,ERR,,ไม่สามารถจัดการข้อมูลได้ เนื่องจาก !,Error !,")
            w.WriteLine("MSG,NDB,,ไม่สามารถติดต่อกับฐานข้อมูล !,Can not connect database !,")
        Finally
            If Not (w Is Nothing) Then CType(w, IDisposable).Dispose()
        End Try




    End Sub
    ''' <summary>
    ''' Same file layout as CreateLanguageFileNoGrid, with grid records added. When a page child is
    ''' a GridControl, every view of mGridControl contributes GRD records of view name, column name
    ''' and caption, and combo-box column editors add GRDRP records for their items.
    ''' </summary>
    Public Sub CreateLanguageFileWithGrid(ByVal mCurrentForm As Form, ByVal mTabControl As TabControl, ByVal mGridControl As GridControl)
        Dim FileName As String = Application.StartupPath & "\Language\" & mCurrentForm.Name & ".ns"
        If System.IO.File.Exists(FileName) Then
            Exit Sub
        End If

        CreateFormList(mCurrentForm)

        Dim w As IO.StreamWriter = System.IO.File.CreateText(FileName)
        Try
            Dim mContorls, mTabs, mChkctl As Object
            Dim mTabcontl As TabControl
            Dim mlabels As Label
            Dim mbtns As Button
            Dim mToolTip01 As ToolTip
            Dim mCMBbox As ComboBox
            Dim ItemCount As Object
            Dim mGrBox As GroupBox
            Dim mRDb As RadioButton
            Dim mCHb As CheckBox
            Dim mrDTabs As Object
            Dim mStriptool As ToolStrip
            Dim mstripbtn As ToolStripButton
            Dim mitem As ToolStripItem
            Dim mps, cps, rps, dps, fps, gps As Integer
            Dim mGridView As GridView
            Dim mFristview As Object
            Dim mColcount As Integer
            Dim mEditcom As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            w.WriteLine("FRM," & mCurrentForm.Name & ",," & mCurrentForm.Text & ",,")
            For Each mContorls In mCurrentForm.Controls
                If TypeOf mContorls Is TabControl Then
                    mTabcontl = CType(mContorls, TabControl)
                    For mps = 0 To mTabcontl.Controls.Count - 1
                        w.WriteLine("TAB," & mTabcontl.Controls(mps).Name & "," & mTabcontl.Name & "," & mTabcontl.Controls(mps).Text & ",,")
                        mChkctl = mTabcontl.Controls(mps)
                        If TypeOf mChkctl Is TabPage Then
                            For mrDTabs = 0 To mChkctl.Controls.Count - 1
                                mTabs = mChkctl.Controls(mrDTabs)
                                If TypeOf mTabs Is Label Then
                                    mlabels = CType(mTabs, Label)
                                    w.WriteLine("LAB," & mlabels.Name & ",," & Replace(mlabels.Text, vbCrLf, "") & ",,")
                                End If
                                If TypeOf mTabs Is Button Then
                                    mbtns = CType(mTabs, Button)
                                    w.WriteLine("BTN," & mbtns.Name & ",," & mbtns.Text & ",,")

                                    mToolTip01 = New ToolTip()
                                    w.WriteLine("TOT," & mbtns.Name & ",," & mToolTip01.GetToolTip(mbtns) & ",,")
                                End If

                                If TypeOf mTabs Is ComboBox Then
                                    mCMBbox = CType(mTabs, ComboBox)
                                    For Each ItemCount In mCMBbox.Items
                                        w.WriteLine("CMB," & mCMBbox.Name & ",," & ItemCount.ToString & ",,")
                                    Next ItemCount
                                End If

                                If TypeOf mTabs Is GroupBox Then
                                    mGrBox = CType(mTabs, GroupBox)
                                    w.WriteLine("GRB," & mGrBox.Name & ",," & mGrBox.Text & ",,")
                                    For rps = 0 To mGrBox.Controls.Count - 1
                                        w.WriteLine("RBT," & mGrBox.Controls(rps).Name & "," & mGrBox.Name & "," & Replace(mGrBox.Controls(rps).Text, vbCrLf, "") & ",,")
                                    Next rps
                                End If
                                If TypeOf mTabs Is CheckBox Then
                                    mCHb = CType(mTabs, CheckBox)
                                    w.WriteLine("CHB," & mCHb.Name & ",," & mCHb.Text & ",,")
                                End If

                                If TypeOf mTabs Is GridControl Then
                                    ' The views come from the mGridControl argument, not from the
                                    ' GridControl found on the page. Each one is cast to GridView,
                                    ' so a view of another kind throws and leaves the file partly
                                    ' written.
                                    For Each mFristview In mGridControl.MainView.GridControl.Views
                                        mGridView = CType(mFristview, GridView)
                                        For cps = 0 To mGridView.Columns.Count - 1
                                            w.WriteLine("GRD," & mGridView.Name & "," & mGridView.Columns(cps).Name & "," & mGridView.Columns(cps).Caption & ",,")
                                        Next cps
                                    Next

                                End If
                                If TypeOf mTabs Is GridControl Then
                                    For Each mFristview In mGridControl.MainView.GridControl.Views
                                        mGridView = CType(mFristview, GridView)
                                        For cps = 0 To mGridView.Columns.Count - 1
                                            w.WriteLine("GRD," & mGridView.Name & "," & mGridView.Columns(cps).Name & "," & mGridView.Columns(cps).Caption & ",,")
                                            ' For a column whose editor is a repository combo box,
                                            ' each item becomes a GRDRP record keyed by the
                                            ' editor's name, in item order. This matches
                                            ' ShowLangRpComboEdit, which appends items one at a
                                            ' time.
                                            If TypeOf mGridView.Columns(cps).ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemComboBox Then
                                                mEditcom = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
                                                mEditcom = CType(mGridView.Columns(cps).ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemComboBox)
                                                For fps = 0 To mEditcom.Items.Count - 1
                                                    w.WriteLine("GRDRP," & mGridView.Columns(cps).ColumnEditName & "," & "," & mEditcom.Items.Item(fps) & ",,")

                                                Next
                                            End If
                                        Next cps

                                    Next

                                End If
                            Next mrDTabs
                        End If
                    Next mps

                End If
                If TypeOf mContorls Is ToolStrip Then
                    mStriptool = CType(mContorls, ToolStrip)
                    For Each mitem In mStriptool.Items
                        If TypeOf mitem Is ToolStripButton Then
                            mstripbtn = CType(mitem, ToolStripButton)
                            w.WriteLine("TST," & mstripbtn.Name & ",," & mstripbtn.Text & ",,")
                            w.WriteLine("TSP," & mstripbtn.Name & ",," & mstripbtn.ToolTipText & ",,")
                        End If
                    Next mitem

                End If

            Next mContorls
            w.WriteLine("MSG,ADD,,ต้องการบันทึกข้อมูลนี้หรือไม่ ?,Do you want to save data ?,")
            w.WriteLine("MSG,EDT,,ต้องการแก้ไขข้อมูลนี้หรือไม่ ?,Do you want to edit data ?,")
            w.WriteLine("MSG,DEL,,ต้องการลบข้อมูลนี้หรือไม่ ?,Do you want to delete data ?,")
            w.WriteLine("MSG,WAN,,ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !,No input data please check !,")
            w.WriteLine("MSG,NFD,,ไม่พบข้อมูลโปรดตรวจสอบ !,Not found data !,")
            w.WriteLine("MSG,DUP,,ข้อมูลซ้ำโปรดตรวจสอบ !,Data duplicate please check !,")
            w.WriteLine("MSG,ERR,,ไม่สามารถจัดการข้อมูลได้ เนื่องจาก !,Error !,")
            w.WriteLine("MSG,NDB,,ไม่สามารถติดต่อกับฐานข้อมูล !,Can not connect database !,")
        Finally
            If Not (w Is Nothing) Then CType(w, IDisposable).Dispose()
        End Try


    End Sub
    ''' <summary>
    ''' Appends the translated text to a grid repository combo box. Like ShowLangCombo, it adds one
    ''' item per record and never clears the existing items.
    ''' </summary>
    Public Sub ShowLangRpComboEdit(ByVal mCurrentForm As Form, ByVal riCombo As DevExpress.XtraEditors.Repository.RepositoryItemComboBox, ByVal ShowValue() As String)
        Dim mfrm, mctl, mfiles, mshow, mTh, mEn, mOt, lname As String
        Try
            mfrm = Trim(ShowValue(0)) : mctl = Trim(ShowValue(1)) : mfiles = Trim(ShowValue(2))
            lname = Trim(ShowValue(3)) : mEn = Trim(ShowValue(4)) : mOt = Trim(ShowValue(5))
            mshow = ""
            If mctl.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mshow = lname
            If myLanguage = "EN" Then mshow = mEn
            If myLanguage = "OT" Then mshow = mOt
            If Trim(mshow).Length = 0 Then Exit Sub

            riCombo.Items.Add(mshow)
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites ProgramOption.txt in the startup folder with the single line "Language=" followed
    ''' by myLanguage, for example "Language=EN". Errors are shown in a message box.
    ''' </summary>
    Public Sub CreateProgramOption()
        Try
            Dim mPath As String = Application.StartupPath & "\ProgramOption.txt"
            Using mWrite As IO.StreamWriter = System.IO.File.CreateText(mPath)
                mWrite.WriteLine("Language=" & myLanguage)
                mWrite.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the newest Jobstatus value for a job into Jobhead.Currstatus, inside the caller's
    ''' connection and transaction. It runs through the shared myCmd, so myCmd must already be a
    ''' command of the same provider as JobConn. A blank job number returns at once, and a job with
    ''' no status rows leaves Jobhead unchanged.
    ''' </summary>
    Public Sub SetJobCurrStatus(ByVal JobConn As Object, ByVal JobTr As Object, ByVal mJobNo As String)
        Dim mSql, mStatusno As String
        Dim mcmd, myTr As Object
        Dim mPDoc As String = "@Docno"
        Dim mPStatus As String = "@Currstatus"
        If Trim(mJobNo).Length = 0 Then Exit Sub
        If myDatabasetype = 0 Then
            mPDoc = "?"
            mPStatus = "?"
        End If
        mStatusno = ""
        ' Ordering by Jobday and then Jobtime, both descending, makes the first row read the
        ' latest status entry.
        mSql = "Select * From Jobstatus Where Docno=" & mPDoc & " Order By Jobday DESC,Jobtime DESC"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = JobConn
            .Transaction = JobTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Docno", mJobNo)
            mySqldr = .ExecuteReader
            .Parameters.Clear()
        End With
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            mStatusno = CStr(mySqldr.Item("Jobstatus"))
        End If
        ' The reader is closed before the update because the same command and connection are
        ' reused for it.
        mySqldr.Close()
        If mStatusno.Length > 0 Then
            ' For OleDb both placeholders are "?", so Currstatus is added before Docno below to
            ' match their order in the UPDATE.
            mSql = "Update Jobhead Set Currstatus=" & mPStatus & " "
            mSql = mSql & "Where Docno=" & mPDoc
            mcmd = myCmd
            With mcmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = JobConn
                .Transaction = JobTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Currstatus", mStatusno)
                .Parameters.AddWithValue("@Docno", mJobNo)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            mcmd = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Reports whether any two non-blank values in Columns(0) are equal. Only the first column is
    ''' checked. The array holds one entry for each data row.
    ''' </summary>
    Public Function LocateDupData(ByVal View As ColumnView, ByVal Columns() As GridColumn) As Boolean
        ' dataRowCount sizes the array, and mpos counts the non-blank values copied into it; only
        ' the first mpos entries are compared.
        Dim dataRowCount, arraycount, dupcount, mpos As Integer
        Dim mcheck As String
        Dim myary() As String

        ' An empty view returns before the array is sized from the row count.
        If View.RowCount = 0 Then Return False
        If TypeOf View Is CardView Then
            dataRowCount = View.RowCount
        Else
            dataRowCount = CType(View, GridView).DataRowCount
        End If
        ReDim myary(dataRowCount - 1)
        arraycount = 0
        dupcount = 0
        mpos = 0
        mcheck = ""
        For i As Integer = 0 To dataRowCount - 1

            mcheck = View.GetRowCellValue(i, Columns(0))
            If Trim(mcheck).Length > 0 Then
                myary(mpos) = View.GetRowCellValue(i, Columns(0))
                mpos = mpos + 1
            End If

        Next


        ' Fewer than two non-blank values cannot contain a repeat.
        If mpos = 0 Or mpos = 1 Then Return False

        mcheck = ""
        dupcount = 0
        ' Each value is compared with every later one, so the work grows with the square of the
        ' row count. Example: values "A", "", "B", "A" fill the array with A, B, A; the first and
        ' third are equal, so the function returns True.
        For i As Integer = 0 To mpos - 1
            mcheck = myary(i)
            For j As Integer = i + 1 To mpos - 1
                If mcheck = myary(j) Then
                    dupcount = dupcount + 1

                End If
            Next
        Next
        If dupcount > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Recomputes and stores the totals of one job. It reads Paytype, Taxtype and Totalreduce from
    ''' Jobhead, sums the Jobdetail rows selected by Paytype, applies the Taxtype rule with
    ''' myTaxrate, and writes seven totals back to Jobhead. Everything runs on the shared myCmd
    ''' inside the caller's connection and transaction.
    ''' </summary>
    Public Sub CalJobMoney(ByVal JobConn As Object, ByVal JobTr As Object, ByVal mJobNo As String)
        Dim mTotalcash, mTotalcredit, mTotalcredit1, mTotalcredit2, mTotalcoupon, mCreditcardno, mAccountbankno, mCouponcode As String
        Dim mSql, mAttype, mTaxtype As String
        Dim mCur_Paytype, mCur_Taxtype, mCur_Payhour, mCur_Paycost, mCur_Balance, mCur_Totaldebt, mCur_Totalcash As String
        Dim mDatabegin, mDateend As Date
        Dim mOtherq, mRoomq As Integer
        Dim mCmd, mstartTr, mPaytr, mRefundtr As Object

        Dim mrsJobheadmax As OleDbDataReader
        Dim mrsSqldr As SqlDataReader
        Dim mMysqldr As MySqlDataReader
        Dim mstrTime, mstrDate As String
        Dim mnPayment, mnBalance, mnTotals As Decimal
        Dim mnTotalPrice, mnTotalCost, mnTotalAmount, mnTotalreduce, mnTotalreduceitem As Decimal
        Dim mnTotalAll, mnTotalTrade, mnCurrTotalPayment, mnCurrBalance As Decimal

        Dim mPos As Integer
        Dim mObj, myObj() As Object
        Dim mPDoc As String = "@Docno"

        If Trim(mJobNo).Length = 0 Then Exit Sub
        If myDatabasetype = 0 Then mPDoc = "?"
        mnTotalPrice = 0 : mnTotalCost = 0
        mnTotalAmount = 0 : mnTotalreduce = 0
        mnTotalreduceitem = 0
        mTaxtype = "" : mAttype = "" : mTotalcash = "N"
        mSql = "Select * From Jobhead Where Docno=" & mPDoc & "  "

        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = JobConn
            .Transaction = JobTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Docno", mJobNo)
            mySqldr = .ExecuteReader
            .Parameters.Clear()
        End With
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            mAttype = CStr(mySqldr.Item("Paytype"))
            mTaxtype = CStr(mySqldr.Item("Taxtype"))
            mnTotalreduce = CDec(mySqldr.Item("Totalreduce"))
        End If
        mySqldr.Close()

        ' A blank Paytype, including the case of no Jobhead row at all, ends the routine without
        ' touching the totals.
        If Trim(mAttype).Length = 0 Then Exit Sub
        ' Paytype "1" sums only detail rows with Sttype '1', "2" only those with '2', and "3" or
        ' "4" all rows of the job.
        If mAttype = "1" Then
            mSql = "Select Sum(Sumprice) As ChkSumprice,Sum(Sumcost) As ChkSumcost,Sum(Amount) As ChkAmount,Sum(Reduceitem) As ChkReduceitem "
            mSql = mSql & "From Jobdetail Where Docno=" & mPDoc & " And  Sttype='1' "
        End If
        If mAttype = "2" Then
            mSql = "Select Sum(Sumprice) As ChkSumprice,Sum(Sumcost) As ChkSumcost,Sum(Amount) As ChkAmount,Sum(Reduceitem) As ChkReduceitem "
            mSql = mSql & "From Jobdetail Where Docno=" & mPDoc & " And  Sttype='2' "
        End If
        If mAttype = "3" Or mAttype = "4" Then
            mSql = "Select Sum(Sumprice) As ChkSumprice,Sum(Sumcost) As ChkSumcost,Sum(Amount) As ChkAmount,Sum(Reduceitem) As ChkReduceitem "
            mSql = mSql & "From Jobdetail Where Docno=" & mPDoc & " "
        End If
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = JobConn
            .Transaction = JobTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Docno", mJobNo)
            mySqldr = .ExecuteReader
            .Parameters.Clear()
        End With
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            ' SUM returns NULL when no detail row matches; all four totals then stay 0.
            If Not IsDBNull(mySqldr.Item("ChkSumprice")) Then
                mnTotalPrice = CDec(mySqldr.Item("ChkSumprice"))
                mnTotalCost = CDec(mySqldr.Item("ChkSumcost"))
                mnTotalAmount = CDec(mySqldr.Item("ChkAmount"))
                mnTotalreduceitem = CDec(mySqldr.Item("ChkReduceitem"))
            End If
        End If
        mySqldr.Close()

        ' Check  Amount and  Service 
        If mAttype = "4" Then
            ' Paytype "4" keeps the price and cost sums but zeroes the amount and item discounts,
            ' so the totals below start from a zero amount less Totalreduce.
            mnTotalAmount = 0
            mnTotalreduceitem = 0
        End If
        mnTotalAll = 0 : mnTotalTrade = 0 : mnTotals = 0
        ' Taxtype "1" treats the net amount as tax-inclusive. With myTaxrate 7, an amount of 1070
        ' and no reduction, tax = 1070 × 7 / 107 = 70 and Totaltrade = 1000.
        If mTaxtype = "1" Then
            mnTotalAll = mnTotalAmount - mnTotalreduce
            mnTotals = (mnTotalAll * myTaxrate) / (100 + myTaxrate)
            mnTotalTrade = mnTotalAll - mnTotals
        End If
        ' Taxtype "2" adds the tax on top: a net of 1000 at rate 7 gives tax 70 and Totalall 1070.
        If mTaxtype = "2" Then
            mnTotalTrade = mnTotalAmount - mnTotalreduce
            mnTotals = (mnTotalTrade * myTaxrate) / 100
            mnTotalAll = mnTotalTrade + mnTotals
        End If
        ' Taxtype "3" carries no tax. Any other Taxtype leaves Totalall, Totaltrade and Totaltax
        ' at 0.
        If mTaxtype = "3" Then
            mnTotals = 0
            mnTotalAll = mnTotalAmount - mnTotalreduce
            mnTotalTrade = mnTotalAll
        End If
        mSql = "Update  Jobhead Set "
        ' The totals are written as literal numbers from CStr, and only Docno is a parameter, so
        ' the single "?" also works for OleDb.
        mSql = mSql & "Totalprice =" & CStr(mnTotalPrice) & ","
        mSql = mSql & "Totalreduceitem=" & CStr(mnTotalreduceitem) & ","
        mSql = mSql & "Totalamount=" & CStr(mnTotalAmount) & ","
        mSql = mSql & "Totalall=" & CStr(mnTotalAll) & ","
        mSql = mSql & "Totalcost=" & CStr(mnTotalCost) & ","
        mSql = mSql & "Totaltrade=" & CStr(mnTotalTrade) & ","
        mSql = mSql & "Totaltax=" & CStr(mnTotals) & " "
        mSql = mSql & " Where Docno=" & mPDoc
        ' mCmd refers to the same object as myCmd, so clearing its parameters and dropping the
        ' local reference leaves myCmd usable by the caller.
        mCmd = myCmd
        With mCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = JobConn
            .Transaction = JobTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Docno", mJobNo)
            .ExecuteNonQuery()
            .Parameters.Clear()
        End With
        mCmd = Nothing


    End Sub

End Module
