' Fills the focused row of a tool-return grid from database views, recomputes that row's quantity
' and cost figures, and saves the form. ShowToolcode looks up a tool at a location and copies its
' fields into the focused row. ShowToolcount refreshes the item, count and cut for the tool code
' already in that row. Both pick provider classes by myDatabasetype, share myConn, myCmd and
' mySqldr, build SQL through ParamMark, and hold mChkLoop False until their Finally block. After
' either lookup, CalTempall and CalcalateCost bring the row and TxtTotalcost up to date, and
' SaveData sends the form to AddData or EditData.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_returntool
    Inherits System.Windows.Forms.Form

#Region "Source code Pull ToolCode and ToolName Function "
    '=========Pull Toolcode Formember ===============================================================
    Private Sub ShowToolcode(SeekCode As String, mLocationCode As String, mSN As String)

        ' An empty code returns at once, leaving the grid and mChkLoop as they were.
        If SeekCode.Length = 0 Then Exit Sub
        ' mChkLoop stays False while the lookup runs, and the Finally block sets it back to True
        ' even when an error occurs.
        mChkLoop = False
        Dim da As DataSet
        Dim strsql As String
        Dim dr As OleDbDataReader
        Dim dr1 As SqlDataReader
        Dim Dr2 As MySqlDataReader
        ' Any myDatabasetype other than 0, 1 or 2 leaves whatever objects the shared myConn and
        ' myCmd already hold.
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
        strsql = ""
        Try
            '----Open Connection ----
            With myConn
                ' ConnectionString can only be changed on a closed connection, so an open one is
                ' closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '----- Query tool data at the location ----------------
            strsql = "Select * From View_toollocationcount Where Toolcode=" & ParamMark("Toolcode") & " And Locationcode=" & ParamMark("Locationcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                ' OleDb binds each '?' by position, so Toolcode must be added before Locationcode;
                ' SQL Server and MySQL match the @ names that ParamMark wrote into the query.
                .Parameters.AddWithValue("@Toolcode", SeekCode)
                .Parameters.AddWithValue("@Locationcode", mLocationCode)
                mySqldr = .ExecuteReader
            End With
            ' Read is called once, so only the first matching row is copied into the grid.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), mySqldr.Item("Toolcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), mySqldr.Item("Tooldes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), mySqldr.Item("Toolitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), mySqldr.Item("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), mySqldr.Item("Toolcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), mySqldr.Item("Toolsntype"))
                ' A new line starts at one unit, so Addquan is simply Toolcut and Sumcost is
                ' simply Cost; for example, Toolcut 3 and Cost 15 give Addquan 3 and Sumcost 15.
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
                ' CDec throws on a null Toolcut, and the Catch below then shows the message with
                ' the row only partly filled.
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), CDec(mySqldr.Item("Toolcut")))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mLocationCode)
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mSN)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), mySqldr.Item("Cost"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mySqldr.Item("Cost"))
                CalcalateCost()
            Else

                ' Closing the reader here and again after End If is harmless, because a second
                ' Close on a reader has no effect.
                mySqldr.close()
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0)
                ' Sumcost is not cleared directly; CalTempall recomputes it from Quan 0, so it
                ' becomes 0, and Addquan also becomes 0.
                CalTempall()
                CalcalateCost()

            End If
            mySqldr.close()
            myConn.Close()
        Catch ex As Exception
            ' The message is prefixed with mErrorMsg, and any cells set before the failure keep
            ' their values.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub
    ''' <summary>
    ''' OleDb (type 0) only understands positional '?' markers, while the other providers use named
    ''' markers that must match the names given to AddWithValue.
    ''' </summary>
    Private Function ParamMark(ByVal name As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & name
    End Function
    ''' <summary>
    ''' Computes Addquan as Quan times Toolcut and Sumcost as Quan times Cost, then refreshes the
    ''' grid summary; for example, Quan 2, Toolcut 3 and Cost 15.5 give Addquan 6 and Sumcost 31. An
    ''' empty cell fails to convert and is reported.
    ''' </summary>
    Private Sub CalTempall()
        Try
            Dim Quan, costValue, toolcutValue As Decimal
            Dim addquanValue As Decimal
            Quan = GridView.GetFocusedRowCellValue("Quan")
            costValue = GridView.GetFocusedRowCellValue("Cost")
            toolcutValue = GridView.GetFocusedRowCellValue("Toolcut")
            addquanValue = Quan * toolcutValue
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), addquanValue)
            Dim Sum As Decimal
            Sum = Quan * costValue

            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), Sum)
            GridView.UpdateTotalSummary()
            TxtTotalcost.Value = Sumcost.SummaryItem.SummaryValue

            ' mChkLoop is set to True here only when the calculation succeeds.
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub
    ''' <summary>
    ''' Only copies the grid's Sumcost summary into TxtTotalcost; any error is silently ignored.
    ''' </summary>
    Private Sub CalcalateCost()
        Try
            GridView.UpdateTotalSummary()
            TxtTotalcost.Value = Sumcost.SummaryItem.SummaryValue

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' SeekCode only guards against an empty call; the tool code actually queried is read from the
    ''' focused row.
    ''' </summary>
    Private Sub ShowToolcount(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        mChkLoop = False
        Dim da As DataSet
        Dim strsql1, Code As String
        Dim dr As OleDbDataReader
        Dim dr1 As SqlDataReader
        Dim Dr2 As MySqlDataReader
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
        strsql1 = ""
        Code = ""

        Try
            '----Open Connection ----
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim ToolcutSeek As Decimal
            Dim ToolitemSeek As Integer

            Code = GridView.GetFocusedRowCellValue("Toolcode")
            strsql1 = "Select * From View_toolcount " & " Where Toolcode =" & ParamMark("Toolcode")
            strsql1 = strsql1 & " And Toolitem =" & ParamMark("Toolitem")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strsql1
                .Connection = myConn
                .Parameters.AddWithValue("@Toolcode", Code)
                ' The item number comes from myFormParameterStrA; a non-numeric value makes CInt
                ' throw, which is reported by the Catch.
                .Parameters.AddWithValue("@Toolitem", CInt(myFormParameterStrA))
                mySqldr = .ExecuteReader
            End With
            Dim tcount As String
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Usecount is kept as a string for the Toolcount cell, while Toolitem and Toolcut
                ' take numeric values.
                ToolitemSeek = mySqldr.Item("Toolitem")
                tcount = mySqldr.Item("Usecount")
                ToolcutSeek = mySqldr.Item("Toolcut")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), ToolitemSeek)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), tcount)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), ToolcutSeek)
            Else
                mySqldr.Close()
                ' When no row is found, only item, count and cut are reset, and the row's Toolcode
                ' is kept.
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), "")

                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 0)
            End If
            mySqldr.Close()
            myConn.Close()
            ' Recomputing after the new Toolcut is written keeps Addquan consistent with it; for
            ' example, Quan 2 with a new Toolcut 4 gives 8.
            CalTempall()
            CalcalateCost()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try

    End Sub
#End Region
    Private Sub ToolStripSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' The form exits only when both add and edit rights are "N"; otherwise the mode alone
        ' decides which path runs.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub

        '-------------Add Data----------------------
        If ChkMode(Me.Text) = "A" Then
            ' ChkMode reads the mode from the form caption, and "A" adds a record while any other
            ' result edits.
            AddData()

            '-------------Update Data----------------------
        Else
            EditData()
        End If
    End Sub

End Class
