' Fills the focused row of a tool grid from database views and keeps its quantity, cut and cost
' figures up to date. ShowToolcode looks up a tool by code and location and copies its fields into
' the row, or blanks them when nothing matches. The count button opens a seek dialog, and the item
' left in myFormParameterStrA is passed to ShowToolcount, which refines the row by tool item. Both
' lookups finish with CalTempall, which recomputes Cutquan and Sumcost and refreshes the total
' box. The lookups share myConn, myCmd and mySqldr, and they clear mChkLoop while running and set
' it to True afterwards.
Partial Public Class Frm_opentool
    Inherits System.Windows.Forms.Form

    Private Sub ShowToolcode(ByVal SeekCode As String, ByVal mLocationCode As String, ByVal mSN As String)
        ' An empty code returns at once, leaving the row and mChkLoop untouched.
        If SeekCode.Length = 0 Then Exit Sub
        Dim mySqlStatement As String
        Dim myDs As DataSet
        Dim myRow As Integer
        Dim myOleDbData As OleDb.OleDbDataReader
        Dim mySqlData As SqlClient.SqlDataReader
        Dim myMySqlData As MySql.Data.MySqlClient.MySqlDataReader
        Dim myParam As Object
        ' myDatabasetype picks the provider: 0 is OleDb, 1 is SqlClient and 2 is MySql. A new
        ' connection and command are built on each call, so the parameters added below go into an
        ' empty collection.
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'Sql
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        mySqlStatement = ""
        'Begin Search
        mChkLoop = False
        Try
            With myConn
                'Open Connect
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            With myCmd
                mySqlStatement = "Select * From View_toollocationcount Where Toolcode=@Toolcode And Locationcode=@Locationcode"
                'myCmd Parameter
                .CommandType = CommandType.Text
                .CommandText = mySqlStatement
                .Connection = myConn
                ' CreateParameter gives a parameter of the command's own provider, set through
                ' late binding on an Object. OleDb binds parameters by position, not by name, so
                ' they must be added in the order they appear in the SQL text.
                myParam = .CreateParameter()
                myParam.ParameterName = "@Toolcode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                myParam = .CreateParameter()
                myParam.ParameterName = "@Locationcode"
                ' A Nothing location is sent as an empty string, so the parameter still has a
                ' value to bind.
                myParam.Value = If(mLocationCode, "")
                .Parameters.Add(myParam)
                'Clear mySqldr
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used, and HasRows decides which branch runs.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), mySqldr.Item("Toolcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), mySqldr.Item("Tooldes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), mySqldr.Item("Toolitem"))
                ' The view's Usecount column feeds the grid's Toolcount column.
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), mySqldr.Item("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), mySqldr.Item("Toolcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), mySqldr.Item("Toolsntype"))
                ' Quantity starts at 1, so Cutquan starts equal to Toolcut, and CalTempall
                ' computes the same result.
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CDec(mySqldr.Item("Toolcut")))
                ' Location and SN come from the arguments, not from the view.
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mLocationCode)
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mSN)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), mySqldr.Item("Cost"))
            Else
                ' With no match, Quan and Cost become 0, so CalTempall then yields Cutquan 0 and
                ' Sumcost 0.
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            End If
            myConn.Close()
            CalTempall()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Runs on both success and error, so a failed lookup still sets mChkLoop to True
            ' again.
            mChkLoop = True
        End Try
    End Sub

    Private Sub CalTempall()
        'Cal Sale quan Cost
        Dim mQuan As Decimal
        Dim mCost As Decimal
        Dim mSumcost As Decimal
        Dim mToolcut As Decimal
        Dim mCutquan As Decimal
        Try
            ' Cell values are converted to Decimal implicitly. A DBNull or non-numeric cell throws
            ' here and is reported by the Catch block.
            mQuan = GridView.GetFocusedRowCellValue("Quan")
            mCost = GridView.GetFocusedRowCellValue("Cost")
            mToolcut = GridView.GetFocusedRowCellValue("Toolcut")
            ' Example: Quan 3, Toolcut 0.5 and Cost 12 give Cutquan 1.5 and Sumcost 36.
            mCutquan = mQuan * mToolcut
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mCutquan)
            mSumcost = mQuan * mCost
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mSumcost)
            'Cal footer
            GridView.UpdateTotalSummary()
            TxtTotalcost.Value = Sumcost.SummaryItem.SummaryValue
            ' Set only on success. On an error, the caller's Finally block resets the flag.
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub RpToolcount_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpToolcount.ButtonClick
        ' Opens the seek dialog modally at a fixed position, filled with the focused row's code
        ' and description.
        Dim myFrm_Seek As New Frm_seektoolcount
        With myFrm_Seek
            .Location = New Point(129, 101)
            .TxtToolcode.Text = CStr(GridView.GetFocusedRowCellValue("Toolcode"))
            .TxtTooldes.Text = CStr(GridView.GetFocusedRowCellValue("Tooldes"))
            .ShowDialog(Me)
        End With
        ' Whatever myFormParameterStrA holds after the dialog closes is used. If it is empty,
        ' ShowToolcount returns and the row is left unchanged.
        ShowToolcount(myFormParameterStrA)
        If myFormParameterStrA.Length > 0 Then GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Queries View_toolcount for the focused row's tool and the chosen item, then replaces
    ''' Toolitem, Toolcount and Toolcut.
    ''' </summary>
    Private Sub ShowToolcount(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        Dim mySqlStatement As String
        Dim myDs As DataSet
        Dim myOleDbData As OleDb.OleDbDataReader
        Dim mySqlData As SqlClient.SqlDataReader
        Dim myMySqlData As MySql.Data.MySqlClient.MySqlDataReader
        Dim myToolitem As Integer
        Dim myUsecount As String
        Dim myToolcut As Decimal
        Dim mySeek As String
        Dim myRow As Integer
        Dim myParam As Object
        'Begin Search
        mChkLoop = False
        '------------------Begin ADO---------------------------------
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'Sql
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        mySqlStatement = ""
        mySeek = ""
        Try
            With myConn
                'Open Connect
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            With myCmd
                ' The tool code comes from the focused row, not from SeekCode. SeekCode only gates
                ' the call.
                mySeek = CStr(GridView.GetFocusedRowCellValue("Toolcode"))
                mySqlStatement = "Select * From View_toolcount " & _
                                    " Where Toolcode =@Toolcode"
                mySqlStatement = mySqlStatement & " And Toolitem =@Toolitem"
                'myCmd Parameter
                .CommandType = CommandType.Text
                .CommandText = mySqlStatement
                .Connection = myConn
                myParam = .CreateParameter()
                myParam.ParameterName = "@Toolcode"
                myParam.Value = If(mySeek, "")
                .Parameters.Add(myParam)
                myParam = .CreateParameter()
                myParam.ParameterName = "@Toolitem"
                ' The item is read directly from myFormParameterStrA. A non-numeric value such as
                ' "A1" makes CDec throw, and the Catch block shows the message.
                myParam.Value = CDec(myFormParameterStrA)
                .Parameters.Add(myParam)
                'Clear mySqldr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                myToolitem = mySqldr.Item("Toolitem")
                myUsecount = mySqldr.Item("Usecount")
                myToolcut = mySqldr.Item("Toolcut")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), myToolitem)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), myUsecount)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), myToolcut)
                'Clear mySqldr
                mySqldr.Close()
            Else
                ' With no matching item, the row's count fields are reset to zero or empty.
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 0)
                'Clear mySqldr
                mySqldr.Close()
            End If
            ' Recomputes the totals with the row's existing Quan and Cost. For example, Quan 2
            ' with a new Toolcut of 0.25 gives Cutquan 0.5.
            CalTempall()
            'Close
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' Saving is skipped only when both the add and edit permissions are "N".
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        ' The mode that ChkMode derives from the form's caption decides the path: "A" adds a
        ' record, and any other result edits one.
        If myModule.ChkMode(Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

End Class
