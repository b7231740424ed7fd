Imports MySql.Data.MySqlClient 'mysql
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.Utils
Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

#Region "SaveData"
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()

    End Sub
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
#End Region
#Region "ChkStcount"
    Private Sub ShowStcount(ByVal SeekCode As String)
        Dim mSelect As String
        Dim mStcode As String
        Select Case myDatabaseType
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
        Try
            If SeekCode.Length = 0 Then Exit Sub
            mChkLoop = False
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mStcode = GridView.GetFocusedRowCellValue("Stcode")
            Dim mQuan As String
            If myDatabaseType = 0 Then
                mSelect = "Select * From Stcodecount Where Stcode = ?"
            Else
                mSelect = "Select * From Stcodecount Where Stcode = @Stcode"
            End If
            mSelect = mSelect & " And Stitem =" & myFormParameterStrA
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSelect
                .Connection = myConn
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Stcode"
                mParam.Value = mStcode
                .Parameters.Clear()
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            mQuan = GridView.GetFocusedRowCellValue("Quan")
            Dim mPriceA As Decimal
            Dim mPriceB As Decimal
            Dim mPriceC As Decimal
            Dim mPriceD As Decimal
            Dim mPriceE As Decimal
            Dim mPriceActive As String
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mPriceA = mySqldr.Item("PriceA")
                mPriceB = mySqldr.Item("PriceB")
                mPriceC = mySqldr.Item("PriceC")
                mPriceD = mySqldr.Item("PriceD")
                mPriceE = mySqldr.Item("PriceE")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mySqldr.Item("Stcut") * mQuan)
                mPriceActive = Mid(ComboArpricetype.Text, 1, 1)
                If mPriceActive = "B" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceB)
                ElseIf mPriceActive = "C" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceC)
                ElseIf mPriceActive = "D" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceD)
                ElseIf mPriceActive = "E" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceE)
                Else
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceA)
                End If
            End If
            myConn.Close()

            CalculateCost()
            CalTaxPaytype()
            Me.KeyPreview = False
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub

#End Region
End Class
