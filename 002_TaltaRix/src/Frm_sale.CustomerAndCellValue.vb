' Fills the sale form's customer fields from the Arcode table and its Arphone rows, and reacts to
' edits in the sale-line grid. ShowArcode builds a connection and command for the provider picked
' by myDatabasetype, reads one customer row, then reuses the same command and connection to
' collect phone and fax numbers. The grid handler dispatches on the edited column to lookup or
' recalculation routines. The shared mChkLoop flag makes the handler do nothing during load and
' while it writes a cell itself.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    Private Sub ShowArcode(ByVal SeekCode As String)
        Dim mySQL As String
        Dim myPhone, myFax As String
        Dim numPhone, numFax As Integer

        ' Credit values are reset before the empty-code exit, so an empty code leaves them at zero
        ' while the text boxes keep their old contents.
        mArCreditday = 0
        mArCreditmoney = 0

        If SeekCode.Length = 0 Then Exit Sub

        '檢查連線資料庫的所需元件
        '選擇資料庫
        'db ACCESS 2003
        If myDatabasetype = DatabaseType.Access Then
            myConn = New OleDbConnection
            myCmd = New OleDbCommand
        End If

        'db MSSQL2005
        If myDatabasetype = DatabaseType.SqlServer Then
            myConn = New SqlConnection
            myCmd = New SqlCommand
        End If

        'db MySQL5
        If myDatabasetype = DatabaseType.MySql Then
            myConn = New MySqlConnection
            myCmd = New MySqlCommand
        End If
        mySQL = ""

        Try

            ' myConn is a shared field, so it is closed first in case an earlier path left it open
            ' before the connection string is replaced.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            mySQL = "Select * From Arcode " & _
                    "Where Arcode=@Arcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used; if there is none, HasRows is false and no field
            ' is touched.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                TxtArtaxid.Text = mySqldr.Item("Artaxid")
                TxtArbranchcode.Text = mySqldr.Item("Arbranchcode")
                ComboArpricetype.Text = mySqldr.Item("Arpricetype")

                mArCreditday = mySqldr.Item("Arcreditday")
                mArCreditmoney = mySqldr.Item("Arcreditmoney")

                ' The reader is closed before the same command runs again on the same connection.
                mySqldr.Close()
                'Query Phone

                mySQL = "Select * From Arphone " & _
                                               "Where Arcode=@Arcode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Arcode", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                myPhone = ""
                myFax = ""
                numPhone = 0
                numFax = 0
                ' Type "4" counts as fax and any other type as phone; only the first two of each
                ' are kept, and later rows are counted but dropped. For example, a phone 1234 and
                ' a fax 5678 with extension 9 give ",1234" and ",5678-9".
                Do While mySqldr.Read()
                    If mySqldr.Item("Arphonetype") <> "4" Then
                        numPhone = numPhone + 1
                        If numPhone < 3 Then
                            myPhone = myPhone & "," + mySqldr.Item("Arphoneno")
                            If mySqldr.Item("Arphoneext").ToString.Length <> 0 Then
                                myPhone = myPhone & "-" & mySqldr.Item("Arphoneext")
                            End If
                        End If
                    End If
                    If mySqldr.Item("Arphonetype") = "4" Then
                        numFax = numFax + 1
                        If numFax < 3 Then
                            myFax = myFax & "," + mySqldr.Item("Arphoneno")
                            If mySqldr.Item("Arphoneext").ToString.Length <> 0 Then
                                myFax = myFax & "-" & mySqldr.Item("Arphoneext")
                            End If
                        End If
                    End If
                Loop
                mySqldr.Close()

                ' Mid from position 2 drops the leading comma, so ",1234,2222-5" becomes
                ' "1234,2222-5".
                If myPhone.Length > 0 Then TxtArtel.Text = Mid(myPhone, 2, myPhone.Length) Else TxtArtel.Text = ""
                If myFax.Length > 0 Then
                    TxtArfax.Text = Mid(myFax, 2, myFax.Length)

                    myConn.Close()
                Else
                    TxtArfax.Text = ""
                End If
                TxtArtitle.Focus()
            End If
            myConn.Close()
        Catch ex As Exception
            ' On any error, fields already filled keep their new values, and the credit values may
            ' be partly set.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

    Private Sub GridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        Dim mStcode As String
        Dim mLocationmain As String
        Dim mQuan As Decimal
        Dim mSN As String
        Dim mStcut As Decimal
        Dim mCutquan As Decimal

        '避免load時就執行
        If mChkLoop = False Then Exit Sub

        ' The column checks are separate Ifs, but only one can match the single edited column.
        If e.Column.Name = "Stcode" Then
            mStcode = e.Value
            ' A code of "-" skips the lookup.
            If Trim(mStcode) <> "-" Then ShowSeekStcode(mStcode)
        End If

        If e.Column.Name = "Locationmain" Then
            mLocationmain = e.Value
            ShowLocationfirst(mLocationmain)
        End If

        '判斷Sn的輸入
        If e.Column.Name = "SN" Then
            mSN = e.Value
            ShowStSN(mSN)
        End If

        '判斷數量的輸入
        If e.Column.Name = "Quan" Then
            mQuan = e.Value
            '判斷是否是Y SN的庫存異動數量只可以填入1
            If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                ' Items with SNtype "Y" allow a quantity of only 1. The flag is cleared while 1 is
                ' written back, so the event raised by that write exits at once instead of
                ' reaching this check again.
                If mQuan > 1 Then
                    MessageBox.Show(mChkSNCount, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    mChkLoop = False
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
                    mChkLoop = True
                    Exit Sub
                End If
            End If

            ' Both values are read back from the row. Cutquan is Quan × Stcut: with Quan 3 and
            ' Stcut 12, Cutquan is 36. An event raised by writing Cutquan matches no column here.
            mStcut = GridView.GetFocusedRowCellValue("Stcut")
            mQuan = GridView.GetFocusedRowCellValue("Quan")
            mCutquan = mQuan * mStcut
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mCutquan)
            ' A quantity change reruns cost, reduction and tax. Price and Reduceitem edits rerun
            ' only cost and tax.
            CalculateCost()
            CalcalateReduce()
            CalTax()
        End If

        If e.Column.Name = "Price" Then
            CalculateCost()
            CalTax()
        End If

        If e.Column.Name = "Reduceitem" Then
            CalculateCost()
            CalTax()
        End If
    End Sub
End Class
