Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class Frm_presale
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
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
        Dim strSql As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myCmd.Parameters.Clear()
            strSql = "Select * From Presalehead  Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            'Check Data
            If mySqldr.HasRows = False Then
                mySqldr.Close()
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            mySqldr.Close()
            Dim mySalename As String = ""
            myCmd.Parameters.Clear()
            strSql = "Select * From Personcode Where Personcode=" & AddParam(TxtSalecode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then mySalename = mySqldr.Item("Personname")
            mySqldr.Close()
            Dim myJobno As String = ""
            myCmd.Parameters.Clear()
            strSql = "Select * From Presalehead Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then myJobno = mySqldr.Item("JobNo")
            mySqldr.Close()
            'ลบตาราง jobstatus
            myCmd.Parameters.Clear()
            strSql = "Delete From Jobstatus Where  Docno=" & AddParam(myJobno) & " And Reftype='" & Me.Name & "' And Refdoc=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            SetJobCurrStatus(myConn, myTr, myJobno)
            myCmd.Parameters.Clear()
            strSql = "Update Presalehead Set "
            strSql = strSql & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            strSql = strSql & "Times=" & AddParam(TxtTimes.Text) & ","
            strSql = strSql & "JobNo=" & AddParam(TxtJobNo.Text) & ","
            strSql = strSql & "Arcode=" & AddParam(TxtArcode.Text) & ","
            strSql = strSql & "Artitle=" & AddParam(TxtArtitle.Text) & ","
            strSql = strSql & "Arname=" & AddParam(TxtArname.Text) & ","
            strSql = strSql & "Araddr1=" & AddParam(TxtAraddr1.Text) & ","
            strSql = strSql & "Araddr2=" & AddParam(TxtAraddr2.Text) & ","
            strSql = strSql & "Artel=" & AddParam(TxtArtel.Text) & ","
            strSql = strSql & "Arfax=" & AddParam(TxtArfax.Text) & ","
            strSql = strSql & "Pdcode=" & AddParam(TxtPdcode.Text) & ","
            strSql = strSql & "Pddes=" & AddParam(TxtPddes.Text) & ","
            strSql = strSql & "Brandcode=" & AddParam(TxtBrandcode.Text) & ","
            strSql = strSql & "Pdclass=" & AddParam(TxtPdclass.Text) & ","
            strSql = strSql & "Pdmodel=" & AddParam(TxtPdmodel.Text) & ","
            strSql = strSql & "PdSN=" & AddParam(TxtPdSN.Text) & ","
            strSql = strSql & "Errorcode=" & AddParam(TxtErrorcode.Text) & ","
            strSql = strSql & "Errdes1=" & AddParam(TxtErrdes1.Text) & ","
            strSql = strSql & "Errdes2=" & AddParam(TxtErrdes2.Text) & ","
            strSql = strSql & "Errdes3=" & AddParam(TxtErrdes3.Text) & ","
            strSql = strSql & "Errdes4=" & AddParam(TxtErrdes4.Text) & ","
            strSql = strSql & "Arpricetype=" & AddParam(Mid(ComboArpricetype.Text, 1, 1)) & ","
            strSql = strSql & "Saletype=" & AddParam(Mid(ComboSaletype.Text, 1, 1)) & ","
            strSql = strSql & "Dateline='" & CheckDate(TxtDateline.DateTime) & "',"
            strSql = strSql & "Sendday='" & CheckDate(TxtSendday.DateTime) & "',"
            strSql = strSql & "Sendtime=" & AddParam(TxtSendtime.Text) & ","
            strSql = strSql & "Taxtype=" & AddParam(Mid(ComboTaxtype.Text, 1, 1)) & ","
            strSql = strSql & "Taxrate=" & TxtTaxrate.Value & ","
            strSql = strSql & "Totalprice=" & TxtTotalprice.Value & ","
            strSql = strSql & "TotalReduceitem=" & TxtTotalreduceitem.Value & ","
            strSql = strSql & "Totalamount=" & TxtTotalamount.Value & ","
            strSql = strSql & "Reducepercent=" & TxtReducepercent.Value & ","
            strSql = strSql & "Totalreduce=" & TxtTotalreduce.Value & ","
            strSql = strSql & "Totalall=" & TxtTotalall.Value & ","
            strSql = strSql & "Totalcost=" & TxtTotalcost.Value & ","
            strSql = strSql & "Totaltrade=" & TxtTotaltrade.Value & ","
            strSql = strSql & "Totaltax=" & TxtTotaltax.Value & ","
            strSql = strSql & "Comments=" & AddParam(TxtComments.Text) & ","
            strSql = strSql & "Condition1=" & AddParam(TxtCondition1.Text) & ","
            strSql = strSql & "Condition2=" & AddParam(TxtCondition2.Text) & ","
            strSql = strSql & "Condition3=" & AddParam(TxtCondition3.Text) & ","
            strSql = strSql & "Salecode=" & AddParam(TxtSalecode.Text) & ","
            strSql = strSql & "Salename=" & AddParam(mySalename) & ","
            strSql = strSql & "Usercode=" & AddParam(myUserCode) & ","
            strSql = strSql & "Presalestatus=" & AddParam(Mid(ComboPresalestatus.Text, 1, 1)) & " "
            strSql = strSql & "Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'ลบตาราง
            myCmd.Parameters.Clear()
            strSql = "Delete From Presaledetail "
            strSql = strSql & "Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            If Trim(TxtJobNo.Text).Length > 0 Then
                myCmd.Parameters.Clear()
                strSql = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
                strSql = strSql & "Machinelocationcode,Machinelocationdes) Values ("
                strSql = strSql & AddParam(TxtJobNo.Text) & ","
                strSql = strSql & "'" & CheckDate(TxtDays.DateTime) & "',"
                strSql = strSql & AddParam(TxtTimes.Text) & ","
                strSql = strSql & "'QT',"
                strSql = strSql & "'ออกใบเสนอราคา',"
                strSql = strSql & "'" & Me.Name & "',"
                strSql = strSql & AddParam(TxtDocno.Text) & ","
                strSql = strSql & AddParam(TxtSalecode.Text) & ","
                strSql = strSql & AddParam(mySalename) & ","
                strSql = strSql & "'',"
                strSql = strSql & "'')"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
                SetJobCurrStatus(myConn, myTr, TxtJobNo.Text)
            End If

            'เพิ่มตาราง
            GridView.MoveFirst()
            For myRow = 0 To GridView.RowCount - 1
                If CellText(GridView.GetFocusedRowCellValue("Stcode")).Length > 0 Then
                    myCmd.Parameters.Clear()
                    strSql = "Insert Into Presaledetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,"
                    strSql = strSql & "Channel,Cuttype,Costtype,SNtype,SN,Quan,Cutquan,Cost,Price,Sumcost,Sumprice,"
                    strSql = strSql & "Reduceitempercent,Reduceitem,Amount,Sttype)"
                    strSql = strSql & " Values (" & AddParam(TxtDocno.Text) & ","
                    strSql = strSql & "" & GridView.GetFocusedRowCellValue("Item") & ","
                    strSql = strSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Stcode"))) & ","
                    strSql = strSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Stdes"))) & ","
                    strSql = strSql & "" & GridView.GetFocusedRowCellValue("Stitem") & ","
                    strSql = strSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Stcount"))) & ","
                    strSql = strSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Locationmain"))) & ","
                    strSql = strSql & "" & GridView.GetFocusedRowCellValue("Stcut") & ","
                    strSql = strSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Layer"))) & ","
                    strSql = strSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Box"))) & ","
                    strSql = strSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Channel"))) & ","
                    strSql = strSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Cuttype"))) & ","
                    strSql = strSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Costtype"))) & ","
                    strSql = strSql & AddParam(CellText(GridView.GetFocusedRowCellValue("SNtype"))) & ","
                    strSql = strSql & AddParam(CellText(GridView.GetFocusedRowCellValue("SN"))) & ","
                    strSql = strSql & "" & GridView.GetFocusedRowCellValue("Quan") & ","
                    strSql = strSql & "" & GridView.GetFocusedRowCellValue("Cutquan") & ","
                    strSql = strSql & "" & GridView.GetFocusedRowCellValue("Cost") & ","
                    strSql = strSql & "" & GridView.GetFocusedRowCellValue("Price") & ","
                    strSql = strSql & "" & GridView.GetFocusedRowCellValue("Sumcost") & ","
                    strSql = strSql & "" & GridView.GetFocusedRowCellValue("Sumprice") & ","
                    strSql = strSql & "" & GridView.GetFocusedRowCellValue("Reduceitempercent") & ","
                    strSql = strSql & "" & GridView.GetFocusedRowCellValue("Reduceitem") & ","
                    strSql = strSql & "" & GridView.GetFocusedRowCellValue("Amount") & ","
                    strSql = strSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Sttype"))) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            GridView.MoveFirst()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            Text = SetMode(mFormtext, "Add")
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class
