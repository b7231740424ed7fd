' Fills the focused row of GridView from database lookups and opens lookup dialogs whose chosen
' value comes back through the shared myFormParameterStrA. Each lookup builds a fresh connection
' and command for the engine chosen by myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL) and adds
' its values through SqlParam. It writes the found values, or blanks, into the focused row's
' cells, then calls CalculateCost. mChkLoop is False while a lookup runs, and the Finally block
' sets it back to True.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

#Region "SqlParam"
    ''' <summary>
    ''' Adds a parameter named "@" plus ParamName to Cmd, with Nothing stored as an empty string,
    ''' and returns the placeholder to splice into the SQL text.
    ''' </summary>
    Private Function SqlParam(ByVal Cmd As IDbCommand, ByVal ParamName As String, ByVal ParamValue As Object) As String
        Dim prm As IDbDataParameter = Cmd.CreateParameter()
        prm.ParameterName = "@" & ParamName
        If ParamValue Is Nothing Then
            ParamValue = ""
        End If
        prm.Value = ParamValue
        Cmd.Parameters.Add(prm)

        ' OleDb binds parameters by position, so it gets "?". Callers must therefore call SqlParam
        ' in the same order the placeholders appear, for example Stcode before SN.
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & ParamName
    End Function
#End Region

#Region "Show StSN"
    ''' <summary>
    ''' Looks up serial SeekCode for the focused row's Stcode in View_stsn, keeping only SNStatus
    ''' 'Y'. It copies SN, location, layer, box and channel into the row, or clears those five cells
    ''' when nothing matches.
    ''' </summary>
    Private Sub ShowStSN(ByVal SeekCode As String)
        mChkLoop = False

        Dim mySelect As String

        ' An empty code returns at once without querying, and restores mChkLoop on the way out.
        If SeekCode.Length = 0 Then
            mChkLoop = True
            Exit Sub
        End If

        '----------------------------------------

        Select Case myDatabasetype
            ' Any myDatabasetype other than 0 to 2 leaves the previous myConn and myCmd in place.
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

        '---------------------------------------------------------
        mySelect = ""

        Try
            '---------------------------------------------------------
            With myConn
                ' ADO.NET does not allow ConnectionString to change on an open connection, so it
                ' is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim StcodeStr As String = GridView.GetFocusedRowCellValue("Stcode")

            Dim SqlCmd As IDbCommand = CType(myCmd, IDbCommand)
            ' Clearing the parameters keeps the command's parameter list in step with the
            ' placeholders about to be appended.
            SqlCmd.Parameters.Clear()

            mySelect = "Select  *  From View_stsn "
            mySelect = mySelect & " WHERE  Stcode =" & SqlParam(SqlCmd, "Stcode", StcodeStr)
            mySelect = mySelect & " And SN =" & SqlParam(SqlCmd, "SN", SeekCode)
            mySelect = mySelect & " And SNStatus='Y'"

            '---------------------------------------------------------
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySelect
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read; HasRows decides between copying values and
            ' blanking.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("SNLayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("SNBox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("SNChannel"))
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
            End If

            mySqldr.Close()

            '----------------------------
            myConn.Close()
            ' Cost is recalculated only after the row's cells have been updated.
            CalculateCost()

            myConn.Close()

        Catch ex As Exception
            ' Errors are shown with the mErrorMsg prefix. The Finally block still resets mChkLoop.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        Finally
            mChkLoop = True
        End Try
    End Sub
#End Region

#Region "RepositoryItemButtonEdit2_ButtonClick"
    ''' <summary>
    ''' Opens the stock-count picker modally, prefilled with the focused row's code and description.
    ''' A non-empty result is loaded through ShowStcount, and then the raw string is written to
    ''' Stitem, replacing the value ShowStcount set there.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        Dim f As New Frm_seekstcount
        f.TxtStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
        f.TxtStdes.Text = GridView.GetFocusedRowCellValue("Stdes")

        f.Location = New Point(129, 101)
        f.ShowDialog(Me)

        ' An empty myFormParameterStrA after the dialog closes leaves the row unchanged.
        If myFormParameterStrA.Length > 0 Then
            ShowStcount(myFormParameterStrA)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myFormParameterStrA)
        End If

    End Sub
#End Region

#Region "Show Stock Count"
    ''' <summary>
    ''' Runs two queries. The first reads the customer's price type for TxtArcode from Arcode and
    ''' defaults to "A". The second reads View_stcount for the focused Stcode and the item number.
    ''' SeekCode only gates the call; the item number itself comes from myFormParameterStrA.
    ''' </summary>
    Private Sub ShowStcount(ByVal SeekCode As String)
        mChkLoop = False

        Dim mySelect As String
        Dim SeekStcode As String
        Dim SeekPricetype As String = "A"
        Dim SeekStitem As Integer
        Dim SeekUsecount As String
        Dim SeekStcut As Decimal
        Dim SeekPriceA As Decimal
        Dim SeekPriceB As Decimal
        Dim SeekPriceC As Decimal
        Dim SeekPriceD As Decimal
        Dim SeekPriceE As Decimal


        ' An empty code exits before the Try block, so Finally does not run here.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        '----------------------------------------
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
        '----------------------------------------------------------------------
        mySelect = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '----------------------------------------------------------------
            Dim SqlCmd As IDbCommand = CType(myCmd, IDbCommand)
            SqlCmd.Parameters.Clear()

            mySelect = "Select * From Arcode Where Arcode=" & SqlParam(SqlCmd, "Arcode", TxtArcode.Text)

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySelect
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' If no Arcode row matches, SeekPricetype keeps its default "A".
                SeekPricetype = mySqldr.Item("Arpricetype")
            End If
            mySqldr.Close()

            '-------------------------
            SeekStcode = GridView.GetFocusedRowCellValue("Stcode")

            ' The same command object is reused, so the Arcode parameter is cleared before the
            ' second query's placeholders are added.
            SqlCmd.Parameters.Clear()

            mySelect = "Select * From View_stcount "
            mySelect = mySelect & " Where Stcode =" & SqlParam(SqlCmd, "Stcode", SeekStcode)
            ' CDec raises an error if myFormParameterStrA is not numeric. The Catch block reports
            ' it, and no cells are changed.
            mySelect = mySelect & " And Stitem =" & SqlParam(SqlCmd, "Stitem", CDec(myFormParameterStrA))


            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySelect
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            ' The Usecount, Stcut and price columns are assigned directly. A DBNull in any of them
            ' raises an error that the Catch block reports.
            If mySqldr.HasRows = True Then
                SeekStitem = mySqldr.Item("Stitem")
                SeekUsecount = mySqldr.Item("Usecount")
                SeekStcut = mySqldr.Item("Stcut")
                SeekPriceA = mySqldr.Item("PriceA")
                SeekPriceB = mySqldr.Item("PriceB")
                SeekPriceC = mySqldr.Item("PriceC")
                SeekPriceD = mySqldr.Item("PriceD")
                SeekPriceE = mySqldr.Item("PriceE")

                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), SeekStitem)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), SeekUsecount)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), SeekStcut)

                ' The customer's price type picks which price column fills Price. For example,
                ' type "C" uses PriceC, while "A" or any unlisted value uses PriceA.
                If SeekPricetype = "B" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), SeekPriceB)
                ElseIf SeekPricetype = "C" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), SeekPriceC)
                ElseIf SeekPricetype = "D" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), SeekPriceD)
                ElseIf SeekPricetype = "E" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), SeekPriceE)
                Else
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), SeekPriceA)
                End If
                myConn.Close()

            Else
                ' With no matching stock count, the row gets item 0, an empty count, zero cut and
                ' zero price.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0)
                myConn.Close()

            End If

            mySqldr.Close()


            ' As in ShowStSN, CalculateCost runs only after the row holds the new values.
            CalculateCost()

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        Finally
            mChkLoop = True
        End Try
    End Sub
#End Region

#Region "TxtJobNo_Leave"
    ''' <summary>
    ''' Whitespace-only text is ignored, but the untrimmed text is what ShowJobNo receives.
    ''' </summary>
    Private Sub TxtJobNo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtJobNo.Leave

        If Trim(TxtJobNo.Text).Length = 0 Then
            Exit Sub
        End If

        ShowJobNo(TxtJobNo.Text)

    End Sub
#End Region

#Region "TxtCarcode_Leave"
    Private Sub TxtCarcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCarcode.Leave
        ' Unlike TxtJobNo_Leave, this check does not trim, so text made only of spaces is still
        ' looked up.
        If TxtCarcode.Text.Length = 0 Then
            Exit Sub
        End If

        ShowCarcode(TxtCarcode.Text)

    End Sub
#End Region

#Region "BtnSeekcar_Click"
    ''' <summary>
    ''' Opens the car lookup modally, then passes myFormParameterStrA to ShowCarcode without
    ''' checking it, so an empty result is passed on as well.
    ''' </summary>
    Private Sub BtnSeekcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcar.Click

        Dim f As New Frm_seekcarcode

        f.Location = New Point(129, 101)
        f.ShowDialog(Me)

        ShowCarcode(myFormParameterStrA)

    End Sub
#End Region

End Class
