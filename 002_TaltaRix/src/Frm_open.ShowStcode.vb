' Fills the focused row of a stock-item grid from a picked stock item and a chosen customer. A
' lookup dialog returns its pick through shared parameter fields, which the button handler passes
' to ShowStcode. ShowStcode opens a connection for whichever of three database providers is
' configured and reads the customer's price tier. It then reads the item's stock at one location
' slot and writes the item's details and tier price into the grid. The shared mChkLoop flag is
' held False for as long as the code writes grid cells.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        ' The dialog is modal, so the shared myFormParameterStr fields are read only after it
        ' closes, in the order code, location, SN, layer, box, channel.
        Dim frm As New Frm_seekstsale
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)

        ' An empty code means nothing was picked, so the grid row is left untouched.
        If myFormParameterStrA.Length > 0 Then

            ShowStcode(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC, myFormParameterStrD, myFormParameterStrE, myFormParameterStrF)

            ' mChkLoop is held False around this write, as ShowStcode holds it for its whole run.
            mChkLoop = False
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), myFormParameterStrA)
            mChkLoop = True
        End If
    End Sub

    Private Function SeekParameterName(ByVal mName As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & mName
    End Function

    ''' <summary>
    ''' The name is always "@"-prefixed; under OleDb it is not matched to the text, so calls must
    ''' follow the placeholder order used in the SQL.
    ''' </summary>
    Private Sub AddSeekParam(ByVal mName As String, ByVal mValue As String)
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = "@" & mName
        mParam.Value = mValue
        myCmd.Parameters.Add(mParam)
    End Sub

    Private Sub ShowStcode(ByVal SeekCode As String, ByVal mLocationCode As String, ByVal mSN As String, ByVal mLayer As String, ByVal mBox As String, ByVal mChannel As String)
        ' An empty code returns at once, before any connection is made or mChkLoop is changed.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If

        Dim mSqlstr As String
        Dim mArows As Integer
        Dim mPriceA As Decimal
        Dim mPriceB As Decimal
        Dim mPriceC As Decimal
        Dim mPriceD As Decimal
        Dim mPriceE As Decimal
        Dim mArpricetype As String

        mChkLoop = False
        ' A fresh connection and command are built on each call; a type outside 0 to 2 leaves
        ' whatever objects myConn and myCmd already hold.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mSqlstr = ""
        ' "A" is the fallback tier when the customer row is missing or holds an unlisted tier.
        mArpricetype = "A"

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With


            mSqlstr = "Select * From Arcode Where Arcode=" & SeekParameterName("Arcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstr
                .Connection = myConn
                .Parameters.Clear()
            End With
            AddSeekParam("Arcode", TxtArcode.Text)
            mySqldr = myCmd.ExecuteReader

            ' Read is called before HasRows is checked; when no row exists, the tier stays "A".
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mArpricetype = mySqldr.Item("Arpricetype")
            End If


            mySqldr.Close()
            ' The five placeholders follow the same order as the AddSeekParam calls below, which
            ' OleDb's positional binding needs; mSN takes no part in the query.
            mSqlstr = "Select * From View_stlocationcount Where Stcode=" & SeekParameterName("Stcode") & " And Locationcode=" & SeekParameterName("Locationcode") & " And "
            mSqlstr = mSqlstr & "StLayer=" & SeekParameterName("StLayer") & " And StBox = " & SeekParameterName("StBox") & " And StChannel=" & SeekParameterName("StChannel")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstr
                .Connection = myConn
                .Parameters.Clear()
            End With
            AddSeekParam("Stcode", SeekCode)
            AddSeekParam("Locationcode", mLocationCode)
            AddSeekParam("StLayer", mLayer)
            AddSeekParam("StBox", mBox)
            AddSeekParam("StChannel", mChannel)
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()

            ' With no matching stock slot, no grid cell is written and CalculateCost is not run.
            If mySqldr.HasRows = True Then
                mPriceA = mySqldr.Item("PriceA")
                mPriceB = mySqldr.Item("PriceB")
                mPriceC = mySqldr.Item("PriceC")
                mPriceD = mySqldr.Item("PriceD")
                mPriceE = mySqldr.Item("PriceE")

                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("StLayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("StBox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("StChannel"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))
                ' Quan starts at 1, and Cutquan is converted to Decimal from Stcut.
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CDec(mySqldr.Item("Stcut")))
                GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), mySqldr.Item("Sttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Openstatus"), "PR")
                GridView.SetFocusedRowCellValue(GridView.Columns("Recvstatus"), "-")
                ' The tier picks one of the five prices; for example tier "C" writes PriceC, while
                ' "A" or any other value writes PriceA.
                If mArpricetype = "B" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceB)
                ElseIf mArpricetype = "C" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceC)
                ElseIf mArpricetype = "D" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceD)
                ElseIf mArpricetype = "E" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceE)
                Else
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceA)
                End If
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mLocationCode)
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mSN)
                ' The reader and connection are closed before CalculateCost runs; the second Close
                ' pair after End If covers the no-row path as well.
                mySqldr.Close()
                myConn.Close()
                CalculateCost()
            End If
            mySqldr.Close()
            myConn.Close()


        Catch ex As Exception
            ' Any failure is only reported and the connection closed, so the grid may keep the
            ' cells already written.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            ' Restoring mChkLoop here makes it True again on success, on no row, and on error
            ' alike.
            mChkLoop = True

        End Try
    End Sub
End Class
