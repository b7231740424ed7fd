' Draws a sale slip for the document number shown in LabelDocno onto a print page, reading its
' rows from View_sale through OLE DB, SQL Server or MySQL as the shared database type selects. The
' PrintPage handler opens the shared connection and fills a DataSet with the document's rows
' ordered by Item. It then lays text out from top to bottom by advancing a y cursor after each
' line. Header and total fields come from the first row, while every row becomes one item line.
' Rows whose Taxtype is 1 or 2 get the longer layout with tax and customer details, others get a
' shorter slip, and print bill type 3 narrows every column and rule.
Imports TaltaRix.myModule

Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing

Imports Stimulsoft.Report
Imports Stimulsoft
Imports Stimulsoft.Base
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs once for each page PrintBillSlip requests. HasMorePages is left at its default of
    ''' false, so all item rows go onto this single page however many there are. Language, bill type
    ''' and company details are read from myModule as they stand at print time.
    ''' </summary>
    Private Sub PrintBillSlip_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintBillSlip.PrintPage
        Dim myDataset As DataSet
        Dim mySQL As String = ""

        ' Picks the provider classes from myDatabasetype: 0 for OLE DB, 1 for the SQL Server
        ' client and 2 for MySQL. For any other value the shared myConn and myCmd are not replaced
        ' and keep whatever objects they already held.
        Select Case myModule.myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        ' Opening the connection, the query and all drawing sit in one Try. A failed open, a
        ' failed query or a missing column in View_sale ends drawing at that point and is reported
        ' by the Catch below.
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' A connection string cannot be changed on an open connection. A still-open shared
                ' connection, which is possible when the Select above replaced nothing, is
                ' therefore closed before myStrConn is assigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Returns one row per sold item of the document, sorted by Item so the slip lists
            ' lines in that order. The @Docno placeholder is bound per provider below and is not
            ' concatenated into the text.
            mySQL = "Select * From View_sale " _
                  & " Where Docno=@Docno " _
                  & "Order by Item "

            'check data
            Select Case myModule.myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    ' OLE DB only understands positional ? markers, so the named placeholder is
                    ' swapped for ? before the command is built. The name passed to AddWithValue
                    ' is then only a label, and the parameter's position is what matters.
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL.Replace("@Docno", "?"), myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", Me.LabelDocno.Text)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    ' The SQL Server and MySQL clients both accept the @Docno name as written, so
                    ' their query text is used unchanged.
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", Me.LabelDocno.Text)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySQL, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", Me.LabelDocno.Text)
            End Select

            ' Create a new DataSet to hold the records.
            myDataset = New DataSet
            ' Fill the DataSet.
            myAdapter.Fill(myDataset, "View_sale")

            ' An unknown document number yields no rows. The handler then returns before drawing
            ' anything, so the page is emitted with nothing on it, and the Finally block still
            ' runs.
            If myDataset.Tables("View_sale").Rows.Count = 0 Then
                myConn.Close()
                Exit Sub
            End If

            ' Working strings and fonts for the drawing below; n is the row index and myTotalDisc
            ' holds the combined discount.
            Dim myitem As String
            Dim myqty As String
            Dim myamt As String
            Dim myfont As Font
            Dim myfont1 As Font
            Dim x As Integer
            Dim y As Integer
            Dim myBranch As String
            Dim myCustTaxID As String
            Dim n As Integer
            Dim myTotalDisc As Decimal
            Dim mytitle As String

            myitem = ""
            myqty = ""
            myamt = ""
            ' Printed text borrows its fonts from on-screen controls: ToolStripPrint's font for
            ' body lines and LabelDocno's font for the slip title. Changing either control's font
            ' changes the printout.
            myfont = ToolStripPrint.Font
            myfont1 = LabelDocno.Font

            ' x stays 0 for the whole slip, and y is the running vertical position in drawing
            ' units. Each drawn line is followed by a fixed step: 20 after text lines, 15 around
            ' the column headings, and 5 between the two closing rules.
            x = 0
            y = 0

            ' Header and total fields are read from row 0 only. Taxtype is trimmed before
            ' comparing, so a padded " 1 " still chooses this longer layout. Any other value,
            ' including an empty one, falls to the Else branch.
            If Microsoft.VisualBasic.Trim(myDataset.Tables("View_sale").Rows(0).Item("Taxtype")) = "1" _
            Or Microsoft.VisualBasic.Trim(myDataset.Tables("View_sale").Rows(0).Item("Taxtype")) = "2" Then
                ' Trace of y in this branch: company name 0, tax ID 20, phone 40, title 60, Doc No
                ' 80, Date/Time 100, customer name 120, customer tax ID 140, Ref Doc No 160,
                ' machine 180, rule 200, column headings 215, rule 230, first item 250.
                e.Graphics.DrawString(myModule.myCompanyName, myfont, Brushes.Black, x, y)
                y = y + 20
                e.Graphics.DrawString("Tax ID " & myModule.myCompanyTax, myfont, Brushes.Black, x, y)
                y = y + 20
                e.Graphics.DrawString(myModule.myCompanyTel, myfont, Brushes.Black, x, y)
                y = y + 20

                ' The Thai title is the default, and only a language of exactly EN swaps in the
                ' English one, padded with 12 extra spaces. The labels further down test for TH
                ' instead, so a language value that is neither prints the Thai title with English
                ' labels.
                mytitle = "ใบเสร็จรับเงิน/ใบกำกับภาษีอย่างย่อ"
                If myModule.myLanguage = "EN" Then mytitle = Microsoft.VisualBasic.Space(12) + "Tax Invoice"

                ' The title is centred with leading spaces: 2 for bill type 3 and 15 for any other
                ' type. An English title on the wider layout therefore starts after 15 + 12 = 27
                ' spaces.
                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString(Microsoft.VisualBasic.Space(2) & mytitle, myfont1, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString(Microsoft.VisualBasic.Space(15) & mytitle, myfont1, Brushes.Black, x, y)
                End If
                y = y + 20
                e.Graphics.DrawString("Doc No        : " & myDataset.Tables("View_sale").Rows(0).Item("Taxdoc"), myfont, Brushes.Black, x, y)
                y = y + 20
                ' The date comes from the Days column and the time from Timenow(), joined by a
                ' single space.
                e.Graphics.DrawString("Date / Time  : " & myDataset.Tables("View_sale").Rows(0).Item("Days") & " " & Timenow(), myfont, Brushes.Black, x, y)
                y = y + 20

                If myModule.myPrintbilltype = "3" Then
                    ' The customer name is cut to its first 20 characters for bill type 3 and to
                    ' 36 otherwise, in line with the narrower rules and columns of type 3.
                    e.Graphics.DrawString("Cust Name : " & Microsoft.VisualBasic.Mid(myDataset.Tables("View_sale").Rows(0).Item("Arname"), 1, 20), myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("Cust Name : " & Microsoft.VisualBasic.Mid(myDataset.Tables("View_sale").Rows(0).Item("Arname"), 1, 36), myfont, Brushes.Black, x, y)
                End If
                y = y + 20

                ' The trimmed branch code is appended to the customer tax ID only when it is not
                ' empty. With tax ID ABC and branch 00001, type 3 gives ABC/00001 and other types
                ' give ABC / Branch No.00001. The result is then cut to 20 or 36 characters.
                myCustTaxID = myDataset.Tables("View_sale").Rows(0).Item("Artaxid")
                myBranch = Microsoft.VisualBasic.Trim(myDataset.Tables("View_sale").Rows(0).Item("Arbranchcode"))

                If myBranch.Length > 0 Then
                    If myModule.myPrintbilltype = "3" Then
                        myCustTaxID = myCustTaxID & "/" & myBranch
                    Else
                        myCustTaxID = myCustTaxID & " / Branch No." & myBranch
                    End If
                End If

                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString("Cust Tax ID : " & Microsoft.VisualBasic.Mid(myCustTaxID, 1, 20), myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("Cust Tax ID : " & Microsoft.VisualBasic.Mid(myCustTaxID, 1, 36), myfont, Brushes.Black, x, y)
                End If

                y = y + 20

                ' This line shows the sale's own Docno with its Saletype in brackets, while the
                ' Doc No line above shows Taxdoc.
                e.Graphics.DrawString("Ref Doc No  : " & myDataset.Tables("View_sale").Rows(0).Item("Docno") & " (" & myDataset.Tables("View_sale").Rows(0).Item("Saletype") & ")", myfont, Brushes.Black, x, y)
                y = y + 20
                ' The machine number comes from myModule, not from the row.
                e.Graphics.DrawString("Machine No : " & myModule.myMachineNo, myfont, Brushes.Black, x, y)
                y = y + 20
                ' Rule width follows the bill type: the shorter dash line for type 3 and the
                ' longer one for every other type. The same choice repeats for every rule on the
                ' slip.
                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", myfont, Brushes.Black, x, y)
                End If
                y = y + 15


                ' Headings are spaced with blanks so they sit over the item columns: 10, 10 and 5
                ' spaces for type 3, and 15, 22 and 8 for the wider layout. TH gets Thai headings
                ' and any other language gets the English ones.
                If myModule.myPrintbilltype = "3" Then
                    If myModule.myLanguage = "TH" Then
                        e.Graphics.DrawString(Microsoft.VisualBasic.Space(10) & "รายการ" & Microsoft.VisualBasic.Space(10) & "จำนวน" & Microsoft.VisualBasic.Space(5) & "รวมเงิน", myfont, Brushes.Black, x, y)
                    Else
                        e.Graphics.DrawString(Microsoft.VisualBasic.Space(10) & "Part" & Microsoft.VisualBasic.Space(10) & "Quantity" & Microsoft.VisualBasic.Space(5) & "Amount", myfont, Brushes.Black, x, y)
                    End If
                Else
                    If myModule.myLanguage = "TH" Then
                        e.Graphics.DrawString(Microsoft.VisualBasic.Space(15) & "รายการ" & Microsoft.VisualBasic.Space(22) & "จำนวน" & Microsoft.VisualBasic.Space(8) & "รวมเงิน", myfont, Brushes.Black, x, y)
                    Else
                        e.Graphics.DrawString(Microsoft.VisualBasic.Space(15) & "Part" & Microsoft.VisualBasic.Space(22) & "Quantity" & Microsoft.VisualBasic.Space(8) & "Amount", myfont, Brushes.Black, x, y)
                    End If
                End If
                y = y + 15
                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", myfont, Brushes.Black, x, y)
                End If
                y = y + 20
                ' Draws one line per row. Type 3 keeps 23 characters of Stdes and draws quantity
                ' at x+120 and amount at x+139; other types keep 35 characters and use x+165 and
                ' x+200. Quantity gets thousand separators and no decimals, and amount gets two
                ' decimals, so 2 and 1234.5 print as 2 and 1,234.50. Each row moves y down 20, so
                ' with three rows the next rule lands at 310.
                For n = 0 To myDataset.Tables("View_sale").Rows.Count - 1
                    If myModule.myPrintbilltype = "3" Then
                        myitem = Microsoft.VisualBasic.Mid(myDataset.Tables("View_sale").Rows(n).Item("Stdes"), 1, 23)
                        myqty = Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(n).Item("Quan"), "##,##0")
                        myamt = Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(n).Item("Amount"), "##,##0.00")
                        e.Graphics.DrawString(myitem, myfont, Brushes.Black, x, y)
                        e.Graphics.DrawString(myqty, myfont, Brushes.Black, x + 120, y)
                        e.Graphics.DrawString(myamt, myfont, Brushes.Black, x + 139, y)
                    Else
                        myitem = Microsoft.VisualBasic.Mid(myDataset.Tables("View_sale").Rows(n).Item("Stdes"), 1, 35)
                        myqty = Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(n).Item("Quan"), "##,##0")
                        myamt = Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(n).Item("Amount"), "##,##0.00")
                        e.Graphics.DrawString(myitem, myfont, Brushes.Black, x, y)
                        e.Graphics.DrawString(myqty, myfont, Brushes.Black, x + 165, y)
                        e.Graphics.DrawString(myamt, myfont, Brushes.Black, x + 200, y)
                    End If

                    y = y + 20
                Next

                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", myfont, Brushes.Black, x, y)
                End If
                y = y + 20

                ' The sub-total line appears only when Totalamount differs from Totalall. When
                ' they are equal, the same figure is not printed twice and y does not move.
                If myDataset.Tables("View_sale").Rows(0).Item("Totalamount") <> myDataset.Tables("View_sale").Rows(0).Item("Totalall") Then

                    If myModule.myLanguage = "TH" Then
                        e.Graphics.DrawString("รวมเงิน : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Totalamount"), "##,##0.00"), myfont, Brushes.Black, x, y)
                    Else
                        e.Graphics.DrawString("Sub Total : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Totalamount"), "##,##0.00"), myfont, Brushes.Black, x, y)
                    End If
                    y = y + 20
                End If

                ' The discount is the sum of Totalreducemoney and Totalpromotion and is printed
                ' only when that sum is positive. For example, 10 and 5 print 15.00, while 0 and 0
                ' print no line and leave y unchanged.
                If myDataset.Tables("View_sale").Rows(0).Item("Totalreducemoney") + myDataset.Tables("View_sale").Rows(0).Item("Totalpromotion") > 0 Then
                    myTotalDisc = myDataset.Tables("View_sale").Rows(0).Item("Totalreducemoney") + myDataset.Tables("View_sale").Rows(0).Item("Totalpromotion")

                    If myModule.myLanguage = "TH" Then
                        e.Graphics.DrawString("ส่วนลด : " & Microsoft.VisualBasic.Format(myTotalDisc, "##,##0.00"), myfont, Brushes.Black, x, y)
                    Else
                        e.Graphics.DrawString("Discount : " & Microsoft.VisualBasic.Format(myTotalDisc, "##,##0.00"), myfont, Brushes.Black, x, y)
                    End If
                    y = y + 20
                End If


                ' The trade and VAT lines exist only in this taxed branch. They print
                ' unconditionally, so a zero value shows as 0.00.
                If myModule.myLanguage = "TH" Then
                    e.Graphics.DrawString("มูลค่าสินค้า : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Totaltrade"), "##,##0.00"), myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("Trade : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Totaltrade"), "##,##0.00"), myfont, Brushes.Black, x, y)
                End If

                y = y + 20
                If myModule.myLanguage = "TH" Then
                    e.Graphics.DrawString("ภาษี : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Totaltax"), "##,##0.00"), myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("Vat : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Totaltax"), "##,##0.00"), myfont, Brushes.Black, x, y)
                End If

                y = y + 20
                If myModule.myLanguage = "TH" Then
                    e.Graphics.DrawString("รวมทั้งสิ้น : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Totalall"), "##,##0.00"), myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("Total  : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Totalall"), "##,##0.00"), myfont, Brushes.Black, x, y)
                End If

                y = y + 20
                If myModule.myLanguage = "TH" Then
                    e.Graphics.DrawString("รับเงิน : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Recvmoney"), "##,##0.00"), myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("Receive  : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Recvmoney"), "##,##0.00"), myfont, Brushes.Black, x, y)
                End If


                y = y + 20
                If myModule.myLanguage = "TH" Then
                    e.Graphics.DrawString("ทอนเงิน : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Changemoney"), "##,##0.00"), myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("Change  : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Changemoney"), "##,##0.00"), myfont, Brushes.Black, x, y)
                End If

                y = y + 15
                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", myfont, Brushes.Black, x, y)
                End If
                y = y + 5
                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", myfont, Brushes.Black, x, y)
                End If
            Else
                ' This shorter slip is used for any Taxtype other than 1 or 2. It prints
                ' myCompanySName instead of myCompanyName and leaves out the company tax ID and
                ' the customer name and tax ID lines. Trace of y: name 0, phone 20, title 40, Doc
                ' No 60, Date/Time 80, Ref Doc No 100, machine 120, rule 140, headings 155, rule
                ' 170, first item 190.
                e.Graphics.DrawString(myModule.myCompanySName, myfont, Brushes.Black, x, y)
                y = y + 20
                e.Graphics.DrawString(myModule.myCompanyTel, myfont, Brushes.Black, x, y)
                y = y + 20
                ' The title is Thai by default and English only when the language is exactly EN,
                ' with 10 extra spaces. Leading padding is 9 spaces for type 3 and 22 otherwise,
                ' so an English title on the wide layout starts after 22 + 10 = 32 spaces.
                mytitle = "ใบเสร็จรับเงินชั่วคราว"
                If myModule.myLanguage = "EN" Then mytitle = Microsoft.VisualBasic.Space(10) + "Invoice"
                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString(Microsoft.VisualBasic.Space(9) + mytitle, myfont1, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString(Microsoft.VisualBasic.Space(22) + mytitle, myfont1, Brushes.Black, x, y)
                End If

                y = y + 20
                e.Graphics.DrawString("Doc No        : " & myDataset.Tables("View_sale").Rows(0).Item("Taxdoc"), myfont, Brushes.Black, x, y)
                y = y + 20
                e.Graphics.DrawString("Date / Time  : " & myDataset.Tables("View_sale").Rows(0).Item("Days") & " " & Timenow(), myfont, Brushes.Black, x, y)
                y = y + 20
                e.Graphics.DrawString("Ref Doc No  : " & myDataset.Tables("View_sale").Rows(0).Item("Docno") & " (" & myDataset.Tables("View_sale").Rows(0).Item("Saletype") & ")", myfont, Brushes.Black, x, y)
                y = y + 20
                e.Graphics.DrawString("Machine No : " & myModule.myMachineNo, myfont, Brushes.Black, x, y)
                y = y + 20
                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", myfont, Brushes.Black, x, y)
                End If
                y = y + 15

                If myModule.myPrintbilltype = "3" Then
                    If myModule.myLanguage = "TH" Then
                        e.Graphics.DrawString(Microsoft.VisualBasic.Space(10) & "รายการ" & Microsoft.VisualBasic.Space(10) & "จำนวน" & Microsoft.VisualBasic.Space(5) & "รวมเงิน", myfont, Brushes.Black, x, y)
                    Else
                        e.Graphics.DrawString(Microsoft.VisualBasic.Space(10) & "Part" & Microsoft.VisualBasic.Space(10) & "Quantity" & Microsoft.VisualBasic.Space(5) & "Amount", myfont, Brushes.Black, x, y)
                    End If
                Else
                    If myModule.myLanguage = "TH" Then
                        e.Graphics.DrawString(Microsoft.VisualBasic.Space(15) & "รายการ" & Microsoft.VisualBasic.Space(22) & "จำนวน" & Microsoft.VisualBasic.Space(8) & "รวมเงิน", myfont, Brushes.Black, x, y)
                    Else
                        e.Graphics.DrawString(Microsoft.VisualBasic.Space(15) & "Part" & Microsoft.VisualBasic.Space(22) & "Quantity" & Microsoft.VisualBasic.Space(8) & "Amount", myfont, Brushes.Black, x, y)
                    End If
                End If

                y = y + 15

                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", myfont, Brushes.Black, x, y)
                End If
                y = y + 20
                ' Uses the same item layout as the taxed branch: 23 or 35 characters of Stdes,
                ' quantity and amount at x+120 and x+139 or at x+165 and x+200, and a step of 20
                ' per row.
                For n = 0 To myDataset.Tables("View_sale").Rows.Count - 1
                    If myModule.myPrintbilltype = "3" Then
                        myitem = Microsoft.VisualBasic.Mid(myDataset.Tables("View_sale").Rows(n).Item("Stdes"), 1, 23)
                        myqty = Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(n).Item("Quan"), "##,##0")
                        myamt = Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(n).Item("Amount"), "##,##0.00")
                        e.Graphics.DrawString(myitem, myfont, Brushes.Black, x, y)
                        e.Graphics.DrawString(myqty, myfont, Brushes.Black, x + 120, y)
                        e.Graphics.DrawString(myamt, myfont, Brushes.Black, x + 139, y)
                    Else
                        myitem = Microsoft.VisualBasic.Mid(myDataset.Tables("View_sale").Rows(n).Item("Stdes"), 1, 35)
                        myqty = Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(n).Item("Quan"), "##,##0")
                        myamt = Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(n).Item("Amount"), "##,##0.00")
                        e.Graphics.DrawString(myitem, myfont, Brushes.Black, x, y)
                        e.Graphics.DrawString(myqty, myfont, Brushes.Black, x + 165, y)
                        e.Graphics.DrawString(myamt, myfont, Brushes.Black, x + 200, y)
                    End If

                    y = y + 20
                Next

                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", myfont, Brushes.Black, x, y)
                End If

                y = y + 20

                ' The sub-total and discount follow the same rules as in the taxed branch. No
                ' trade or VAT lines are printed here, so Total comes straight after the discount
                ' or sub-total.
                If myDataset.Tables("View_sale").Rows(0).Item("Totalamount") <> myDataset.Tables("View_sale").Rows(0).Item("Totalall") Then
                    If myModule.myLanguage = "TH" Then
                        e.Graphics.DrawString("รวมเงิน : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Totalamount"), "##,##0.00"), myfont, Brushes.Black, x, y)
                    Else
                        e.Graphics.DrawString("Sub Total : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Totalamount"), "##,##0.00"), myfont, Brushes.Black, x, y)
                    End If
                    y = y + 20
                End If


                If myDataset.Tables("View_sale").Rows(0).Item("Totalreducemoney") + myDataset.Tables("View_sale").Rows(0).Item("Totalpromotion") > 0 Then
                    myTotalDisc = myDataset.Tables("View_sale").Rows(0).Item("Totalreducemoney") + myDataset.Tables("View_sale").Rows(0).Item("Totalpromotion")

                    If myModule.myLanguage = "TH" Then
                        e.Graphics.DrawString("ส่วนลด : " & Microsoft.VisualBasic.Format(myTotalDisc, "##,##0.00"), myfont, Brushes.Black, x, y)
                    Else
                        e.Graphics.DrawString("Discount : " & Microsoft.VisualBasic.Format(myTotalDisc, "##,##0.00"), myfont, Brushes.Black, x, y)
                    End If
                    y = y + 20
                End If

                If myModule.myLanguage = "TH" Then
                    e.Graphics.DrawString("รวมทั้งสิ้น : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Totalall"), "##,##0.00"), myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("Total  : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Totalall"), "##,##0.00"), myfont, Brushes.Black, x, y)
                End If

                y = y + 20
                If myModule.myLanguage = "TH" Then
                    e.Graphics.DrawString("รับเงิน : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Recvmoney"), "##,##0.00"), myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("Receive  : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Recvmoney"), "##,##0.00"), myfont, Brushes.Black, x, y)
                End If

                y = y + 20
                If myModule.myLanguage = "TH" Then
                    e.Graphics.DrawString("ทอนเงิน : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Changemoney"), "##,##0.00"), myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("Change  : " & Microsoft.VisualBasic.Format(myDataset.Tables("View_sale").Rows(0).Item("Changemoney"), "##,##0.00"), myfont, Brushes.Black, x, y)
                End If

                y = y + 15
                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", myfont, Brushes.Black, x, y)
                End If
                y = y + 5
                If myModule.myPrintbilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", myfont, Brushes.Black, x, y)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", myfont, Brushes.Black, x, y)
                End If
            End If


            ' The normal path closes the shared connection once drawing is done. The Finally block
            ' closes it again, and Close has no effect on a connection that is already closed.
            myConn.Close()

        Catch ex As Exception
            ' The cursor is reset before the message box so the wait cursor does not stay up while
            ' the dialog is open. The message is mErrorMsg followed by the exception text, and
            ' whatever was drawn before the error stays on the page.
            Cursor.Current = Cursors.Default
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Finally runs on every path, including the early Exit Sub for an empty result, so the
            ' cursor and the connection are restored here.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try


    End Sub

End Class
