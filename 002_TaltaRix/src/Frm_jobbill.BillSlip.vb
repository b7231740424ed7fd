' Draws a one-page bill slip for the job bill whose document number is in TxtDocno onto the page
' of the PrintBillSlip print document. The PrintPage handler opens a connection for the provider
' chosen by myDatabasetype and loads every View_jobbill row for that document. Header and total
' fields come from the first row, and each row becomes one item line. The first row's Taxtype
' picks one of two layouts: a tax-invoice slip with the customer's tax ID taken from the Arcode
' table plus trade and VAT lines, or a shorter receipt without them. myPrintservicebilltype "3"
' selects a narrower variant with shorter truncation and closer columns, and myLanguage picks Thai
' or English labels.
Imports System.Drawing.Printing

Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dialogs
Imports Stimulsoft.Report.Components
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text is placed by a running vertical offset that starts at 0. Each text line advances it by
    ''' 20, the rules around the column heading by 15, and the gap between the closing double rule
    ''' by 5. In the tax layout, for example, the company name sits at y 0, the tax ID at 20, the
    ''' telephone at 40, the document title at 60 and the Doc No line at 80. e.HasMorePages is left
    ''' at its default, so the whole slip is drawn on a single page whatever the row count.
    ''' </summary>
    Private Sub PrintBillSlip_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintBillSlip.PrintPage
        ' -- destination
        Dim myDs As DataSet
        Dim mySqlTemp As String = ""
        ' Provider codes: 0 is OleDb, 1 is SQL Server, 2 is MySQL. The connection and command are
        ' recreated on every print, so myCmd starts each run with an empty Parameters collection.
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

        Try

            Dim printFont As Font
            Dim textFont As Font
            Cursor.Current = Cursors.WaitCursor

            ' ---- Open Conection
            With myConn
                ' A connection's ConnectionString can only be replaced while it is closed, so any
                ' open state is closed before myStrConn is assigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' ---- Read Jobbill
            Dim myStrDocnoParam As String = If(myDatabasetype = 0, "?", "@Docno")
            ' OleDb binds "?" placeholders by position, while the other providers bind by name.
            ' The same string therefore serves both as the placeholder in the SQL text and as the
            ' parameter name passed to AddWithValue.
            Dim myStrArcodeParam As String = If(myDatabasetype = 0, "?", "@Arcode")
            ' Ordering by Item fixes the printed line order. Header values such as Taxtype and the
            ' totals are read only from Rows(0), so they are expected to repeat on every row of
            ' the view.
            mySqlTemp = "Select * From View_jobbill " & _
                     " Where Docno=" & myStrDocnoParam & _
                     " Order by Item "
            ' The adapter and its select command must come from the same provider as myConn, or
            ' the connection cannot be attached to the command.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlTemp, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlTemp, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlTemp, myConn)
            End Select
            ' The document number is bound as the text currently in TxtDocno, so the slip reflects
            ' whatever document the form shows when printing starts.
            myAdapter.SelectCommand.Parameters.AddWithValue(myStrDocnoParam, Me.TxtDocno.Text)

            myDs = New DataSet
            myAdapter.Fill(myDs, "View_jobbill")
            ' With no matching rows, Exit Try leaves the block without drawing anything. Finally
            ' still runs, and the printed page is blank.
            If myDs.Tables("View_jobbill").Rows.Count = 0 Then
                myConn.Close()
                Exit Try
            End If

            '--- กำหนดตัวแปร
            Dim myStrItem As String = ""
            Dim myStrQuan As String = ""
            Dim myStrAmount As String = ""
            ' Both fonts are borrowed from form controls, so changing the font of ToolStripPrint
            ' or TxtDocno changes the printed output. textFont is used only for the document
            ' title.
            printFont = ToolStripPrint.Font
            textFont = TxtDocno.Font

            ' -- set the top left corner of what I am printing
            Dim left As Integer = 0
            Dim top As Integer = 0
            Dim myStrTaxtype As String

            ' Taxtype is trimmed before comparison, so padded values such as "1 " still match. "1"
            ' or "2" selects the tax-invoice layout, and any other value falls through to the Else
            ' branch.
            myStrTaxtype = Trim(myDs.Tables("View_jobbill").Rows(0).Item("Taxtype"))
            If myStrTaxtype = "1" Or myStrTaxtype = "2" Then
                e.Graphics.DrawString(myCompanyName, printFont, Brushes.Black, left, top)
                top = top + 20
                e.Graphics.DrawString("Tax ID " & myCompanyTax, printFont, Brushes.Black, left, top)
                top = top + 20
                e.Graphics.DrawString(myCompanyTel, printFont, Brushes.Black, left, top)
                top = top + 20
                ' Under EN the Thai title is replaced. The leading spaces here and in the
                ' DrawString calls below push the title to the right, with fewer spaces in the
                ' narrow "3" layout.
                Dim myDocName As String = "ใบเสร็จรับเงิน/ใบกำกับภาษีอย่างย่อ"
                '-----------------------------------------------------------------------------------
                If myLanguage = "EN" Then
                    myDocName = Space(12) + "Tax Invoice"
                End If

                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString(Space(2) + myDocName, textFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString(Space(15) + myDocName, textFont, Brushes.Black, left, top)
                End If
                top = top + 20
                e.Graphics.DrawString("Doc No        : " & myDs.Tables("View_jobbill").Rows(0).Item("Servicetaxdoc"), printFont, Brushes.Black, left, top)
                top = top + 20
                ' The Days value from the row is followed by whatever Timenow() returns, separated
                ' by one space.
                e.Graphics.DrawString("Date / Time  : " & myDs.Tables("View_jobbill").Rows(0).Item("Days") & " " & Timenow(), printFont, Brushes.Black, left, top)
                top = top + 20
                If myPrintservicebilltype = "3" Then
                    ' Mid is 1-based and returns at most the requested count, so the customer name
                    ' is cut to 20 characters in the narrow layout or 36 otherwise. Shorter names
                    ' print whole.
                    e.Graphics.DrawString("Cust Name : " & Mid(myDs.Tables("View_jobbill").Rows(0).Item("Arname"), 1, 20), printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("Cust Name : " & Mid(myDs.Tables("View_jobbill").Rows(0).Item("Arname"), 1, 36), printFont, Brushes.Black, left, top)
                End If
                top = top + 20
                ' --------------------------------------------------------------------------------------------
                ' -- tax id
                Dim myStrTaxid As String = ""
                Dim myStrCustbranchcode As String = ""
                ' The customer record is looked up by the Arcode of the first bill row, using the
                ' same placeholder convention as the bill query.
                mySqlTemp = "Select * From Arcode Where Arcode =" & myStrArcodeParam & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySqlTemp
                    .Connection = myConn
                    ' This is the only parameter on myCmd, because the command was created fresh
                    ' at the top of the handler.
                    .Parameters.AddWithValue(myStrArcodeParam, myDs.Tables("View_jobbill").Rows(0).Item("Arcode"))
                    mySqldr = .ExecuteReader
                End With
                With mySqldr
                    ' The result of Read is not checked; HasRows decides instead. When no customer
                    ' row exists, both tax ID and branch code stay empty and the line prints with
                    ' just its label.
                    .Read()
                    If .HasRows = True Then
                        myStrTaxid = .Item("Artaxid")
                        myStrCustbranchcode = .Item("Arbranchcode")
                    End If
                End With
                mySqldr.Close()
                ' A branch code is appended only when one is present. For tax ID "1234567890123"
                ' and branch "00000", the narrow form is "1234567890123/00000" (19 characters,
                ' within the 20 kept). The wide form is "1234567890123 / Branch No.00000" (31
                ' characters, within 36).
                If myStrCustbranchcode.Length > 0 Then
                    If myPrintservicebilltype = "3" Then
                        myStrTaxid &= "/" & myStrCustbranchcode
                    Else
                        myStrTaxid &= " / Branch No." & myStrCustbranchcode
                    End If

                End If


                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString("Cust Tax ID : " & Mid(myStrTaxid, 1, 20), printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("Cust Tax ID : " & Mid(myStrTaxid, 1, 36), printFont, Brushes.Black, left, top)
                End If

                top = top + 20
                ' --------------------------------------------------------------------------------------------


                e.Graphics.DrawString("Ref Doc No  : " & myDs.Tables("View_jobbill").Rows(0).Item("Docno") & " (" & myDs.Tables("View_jobbill").Rows(0).Item("Saletype") & ")", printFont, Brushes.Black, left, top)
                top = top + 20
                e.Graphics.DrawString("Machine No : " & myMachineNo, printFont, Brushes.Black, left, top)
                top = top + 20
                ' Each rule is a fixed run of dashes sized to its layout. The narrow variant uses
                ' the shorter run so it matches the slip's narrower columns.
                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", printFont, Brushes.Black, left, top)
                End If

                top = top + 15
                ' The column headings are aligned with runs of spaces rather than x positions.
                ' Their spacing differs between the narrow and wide variants so the headings
                ' roughly sit over the item columns drawn below.
                If myPrintservicebilltype = "3" Then
                    If myLanguage = "TH" Then
                        e.Graphics.DrawString(Space(10) & "รายการ" & Space(10) & "จำนวน" & Space(5) & "รวมเงิน", printFont, Brushes.Black, left, top)
                    Else
                        e.Graphics.DrawString(Space(10) & "Part" & Space(10) & "Quantity" & Space(5) & "Amount", printFont, Brushes.Black, left, top)
                    End If
                Else
                    If myLanguage = "TH" Then
                        e.Graphics.DrawString(Space(15) & "รายการ" & Space(22) & "จำนวน" & Space(8) & "รวมเงิน", printFont, Brushes.Black, left, top)
                    Else
                        e.Graphics.DrawString(Space(15) & "Part" & Space(22) & "Quantity" & Space(8) & "Amount", printFont, Brushes.Black, left, top)
                    End If
                End If

                top = top + 15
                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", printFont, Brushes.Black, left, top)
                End If

                top = top + 20
                ' -- สินค้า   
                For i As Integer = 0 To myDs.Tables("View_jobbill").Rows.Count - 1
                    If myPrintservicebilltype = "3" Then
                        myStrItem = Mid(myDs.Tables("View_jobbill").Rows(i).Item("Stdes"), 1, 23)
                        myStrQuan = Format(myDs.Tables("View_jobbill").Rows(i).Item("Quan"), "##,##0")
                        myStrAmount = Format(myDs.Tables("View_jobbill").Rows(i).Item("Amount"), "##,##0.00")
                        e.Graphics.DrawString(myStrItem, printFont, Brushes.Black, left, top)
                        e.Graphics.DrawString(myStrQuan, printFont, Brushes.Black, 120, top)
                        e.Graphics.DrawString(myStrAmount, printFont, Brushes.Black, 139, top)
                    Else
                        myStrItem = Mid(myDs.Tables("View_jobbill").Rows(i).Item("Stdes"), 1, 35)
                        myStrQuan = Format(myDs.Tables("View_jobbill").Rows(i).Item("Quan"), "##,##0")
                        myStrAmount = Format(myDs.Tables("View_jobbill").Rows(i).Item("Amount"), "##,##0.00")
                        e.Graphics.DrawString(myStrItem, printFont, Brushes.Black, left, top)
                        e.Graphics.DrawString(myStrQuan, printFont, Brushes.Black, 165, top)
                        e.Graphics.DrawString(myStrAmount, printFont, Brushes.Black, 200, top)
                    End If
                    top = top + 20
                Next
                ' -----
                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", printFont, Brushes.Black, left, top)
                End If

                top = top + 20
                ' --------------------------------
                If myDs.Tables("View_jobbill").Rows(0).Item("Totalamount") <> myDs.Tables("View_jobbill").Rows(0).Item("Totalall") Then
                    If myLanguage = "TH" Then
                        e.Graphics.DrawString("รวมเงิน : " & Format(myDs.Tables("View_jobbill").Rows(0).Item("Totalamount"), "##,##0.00"), _
                                printFont, Brushes.Black, left, top)
                    Else
                        e.Graphics.DrawString("Sub Total : " & Format(myDs.Tables("View_jobbill").Rows(0).Item("Totalamount"), "##,##0.00"), _
                                printFont, Brushes.Black, left, top)
                    End If
                    top = top + 20
                End If
                ' The discount line appears only for a positive Totalreduce, so zero or negative
                ' values leave no gap.
                If myDs.Tables("View_jobbill").Rows(0).Item("Totalreduce") > 0 Then
                    Dim myTotalrecude As Decimal = myDs.Tables("View_jobbill").Rows(0).Item("Totalreduce")
                    If myLanguage = "TH" Then
                        e.Graphics.DrawString("ส่วนลด : " & Format(myTotalrecude, "##,##0.00"), printFont, Brushes.Black, left, top)
                    Else
                        e.Graphics.DrawString("Discount : " & Format(myTotalrecude, "##,##0.00"), printFont, Brushes.Black, left, top)
                    End If
                    top = top + 20
                End If

                ' Trade value and VAT are printed only in this tax-invoice branch; the receipt
                ' branch goes straight to the grand total.
                If myLanguage = "TH" Then
                    e.Graphics.DrawString("มูลค่าสินค้า : " & Format(myDs.Tables("View_jobbill").Rows(0).Item("Totaltrade"), "##,##0.00"), printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("Trade : " & Format(myDs.Tables("View_jobbill").Rows(0).Item("Totaltrade"), "##,##0.00"), printFont, Brushes.Black, left, top)
                End If
                top = top + 20
                If myLanguage = "TH" Then
                    e.Graphics.DrawString("ภาษี : " & Format(myDs.Tables("View_jobbill").Rows(0).Item("Totaltax"), "##,##0.00"), printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("Vat : " & Format(myDs.Tables("View_jobbill").Rows(0).Item("Totaltax"), "##,##0.00"), printFont, Brushes.Black, left, top)
                End If
                top = top + 20
                If myLanguage = "TH" Then
                    e.Graphics.DrawString("รวมทั้งสิ้น : " & Format(myDs.Tables("View_jobbill").Rows(0).Item("Totalall"), "##,##0.00"), printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("Total  : " & Format(myDs.Tables("View_jobbill").Rows(0).Item("Totalall"), "##,##0.00"), printFont, Brushes.Black, left, top)
                End If

                top = top + 20
                ' Two rules drawn 5 units apart form the closing double line under the totals.
                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", printFont, Brushes.Black, left, top)
                End If

                top = top + 5
                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", printFont, Brushes.Black, left, top)
                End If
                ' ----------------------------------------------------------------------------------------------
            Else
                ' The receipt layout starts with the short company name and telephone only: no
                ' company tax ID, customer name or customer tax ID is printed, and no Arcode
                ' lookup is made.
                e.Graphics.DrawString(myCompanySName, printFont, Brushes.Black, left, top)
                top = top + 20
                e.Graphics.DrawString(myCompanyTel, printFont, Brushes.Black, left, top)
                top = top + 20
                Dim myDocName As String = "ใบเสร็จรับเงินชั่วคราว"
                '-----------------------------------------------------------------------------------
                If myLanguage = "EN" Then
                    ' The English receipt title replaces the Thai one. It is offset further right
                    ' (9 or 22 spaces) than the tax-invoice title.
                    myDocName = Space(10) + "Invoice"
                End If

                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString(Space(9) & myDocName, textFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString(Space(22) & myDocName, textFont, Brushes.Black, left, top)
                End If
                top = top + 20
                e.Graphics.DrawString("Doc No        : " & myDs.Tables("View_jobbill").Rows(0).Item("Servicetaxdoc"), printFont, Brushes.Black, left, top)
                top = top + 20
                e.Graphics.DrawString("Date / Time  : " & myDs.Tables("View_jobbill").Rows(0).Item("Days") & " " & Timenow(), printFont, Brushes.Black, left, top)
                top = top + 20
                e.Graphics.DrawString("Ref Doc No  : " & myDs.Tables("View_jobbill").Rows(0).Item("Docno") & " (" & myDs.Tables("View_jobbill").Rows(0).Item("Saletype") & ")", printFont, Brushes.Black, left, top)
                top = top + 20
                e.Graphics.DrawString("Machine No : " & myMachineNo, printFont, Brushes.Black, left, top)
                top = top + 20
                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", printFont, Brushes.Black, left, top)
                End If

                top = top + 15
                If myPrintservicebilltype = "3" Then
                    If myLanguage = "TH" Then
                        e.Graphics.DrawString(Space(10) & "รายการ" & Space(10) & "จำนวน" & Space(5) & "รวมเงิน", printFont, Brushes.Black, left, top)
                    Else
                        e.Graphics.DrawString(Space(10) & "Part" & Space(10) & "Quantity" & Space(5) & "Amount", printFont, Brushes.Black, left, top)
                    End If
                Else
                    If myLanguage = "TH" Then
                        e.Graphics.DrawString(Space(15) & "รายการ" & Space(22) & "จำนวน" & Space(8) & "รวมเงิน", printFont, Brushes.Black, left, top)
                    Else
                        e.Graphics.DrawString(Space(15) & "Part" & Space(22) & "Quantity" & Space(8) & "Amount", printFont, Brushes.Black, left, top)
                    End If
                End If
                top = top + 15
                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", printFont, Brushes.Black, left, top)
                End If

                top = top + 20
                ' -- สินค้า   
                For i As Integer = 0 To myDs.Tables("View_jobbill").Rows.Count - 1
                    If myPrintservicebilltype = "3" Then
                        myStrItem = Mid(myDs.Tables("View_jobbill").Rows(i).Item("Stdes"), 1, 23)
                        myStrQuan = Format(myDs.Tables("View_jobbill").Rows(i).Item("Quan"), "##,##0")
                        myStrAmount = Format(myDs.Tables("View_jobbill").Rows(i).Item("Amount"), "##,##0.00")
                        e.Graphics.DrawString(myStrItem, printFont, Brushes.Black, left, top)
                        e.Graphics.DrawString(myStrQuan, printFont, Brushes.Black, 120, top)
                        e.Graphics.DrawString(myStrAmount, printFont, Brushes.Black, 139, top)
                    Else
                        myStrItem = Mid(myDs.Tables("View_jobbill").Rows(i).Item("Stdes"), 1, 35)
                        myStrQuan = Format(myDs.Tables("View_jobbill").Rows(i).Item("Quan"), "##,##0")
                        myStrAmount = Format(myDs.Tables("View_jobbill").Rows(i).Item("Amount"), "##,##0.00")
                        e.Graphics.DrawString(myStrItem, printFont, Brushes.Black, left, top)
                        e.Graphics.DrawString(myStrQuan, printFont, Brushes.Black, 165, top)
                        e.Graphics.DrawString(myStrAmount, printFont, Brushes.Black, 200, top)
                    End If
                    top = top + 20
                Next
                ' -----
                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", printFont, Brushes.Black, left, top)
                End If

                top = top + 20
                ' --------------------------------
                If myDs.Tables("View_jobbill").Rows(0).Item("Totalamount") <> myDs.Tables("View_jobbill").Rows(0).Item("Totalall") Then
                    If myLanguage = "TH" Then
                        e.Graphics.DrawString("รวมเงิน : " & Format(myDs.Tables("View_jobbill").Rows(0).Item("Totalamount"), "##,##0.00"), _
                                printFont, Brushes.Black, left, top)
                    Else
                        e.Graphics.DrawString("Sub Total : " & Format(myDs.Tables("View_jobbill").Rows(0).Item("Totalamount"), "##,##0.00"), _
                                printFont, Brushes.Black, left, top)
                    End If
                    top = top + 20
                End If
                ' Same discount rule: the line appears only for a positive Totalreduce.
                If myDs.Tables("View_jobbill").Rows(0).Item("Totalreduce") > 0 Then
                    Dim myTotalrecude As Decimal = myDs.Tables("View_jobbill").Rows(0).Item("Totalreduce")
                    If myLanguage = "TH" Then
                        e.Graphics.DrawString("ส่วนลด : " & Format(myTotalrecude, "##,##0.00"), printFont, Brushes.Black, left, top)
                    Else
                        e.Graphics.DrawString("Discount : " & Format(myTotalrecude, "##,##0.00"), printFont, Brushes.Black, left, top)
                    End If
                    top = top + 20
                End If

                ' Only the grand total follows the optional sub-total and discount in this layout.
                If myLanguage = "TH" Then
                    e.Graphics.DrawString("รวมทั้งสิ้น : " & Format(myDs.Tables("View_jobbill").Rows(0).Item("Totalall"), "##,##0.00"), printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("Total  : " & Format(myDs.Tables("View_jobbill").Rows(0).Item("Totalall"), "##,##0.00"), printFont, Brushes.Black, left, top)
                End If

                top = top + 20
                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", printFont, Brushes.Black, left, top)
                End If


                top = top + 5
                If myPrintservicebilltype = "3" Then
                    e.Graphics.DrawString("----------------------------------------------", printFont, Brushes.Black, left, top)
                Else
                    e.Graphics.DrawString("------------------------------------------------------------------", printFont, Brushes.Black, left, top)
                End If
            End If
            ' This closes on the success path. Finally closes the connection again on every path,
            ' including the empty-result exit.
            myConn.Close()
        Catch ex As Exception
            ' Any exception raised while querying or drawing shows mErrorMsg followed by the
            ' exception text. Whatever was drawn before the failure is still sent as the page.
            Cursor.Current = Cursors.Default
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            ' show the error
        Finally
            ' Restoring the cursor here covers the normal path, the empty-result exit and the
            ' error path alike.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

End Class
