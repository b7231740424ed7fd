' Fills the grid's focused row with a stock item's storage place (location, layer, box, channel)
' and serial number by reading the View_stlocation and View_stsn views through whichever provider
' myDatabasetype selects. A location lookup may chain into a serial lookup when the item is
' serial-tracked. A serial picked in a dialog is looked up directly and then drives the cost and
' tax recalculation. Each lookup recreates the shared myConn and myCmd, reuses mySqldr, and clears
' mChkLoop while running, setting it back in Finally even after an error.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Type 0 uses OleDb, which binds parameters by position with "?" placeholders, so callers must
    ''' add parameters in the same order the placeholders appear in the SQL; the other providers
    ''' bind by the given name.
    ''' </summary>
    Private Function SqlParam(ByVal name As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return name
    End Function

    ''' <summary>
    ''' Creating the parameter from myCmd makes its type match the active provider. A Nothing value
    ''' is sent as an empty string. Parameters accumulate on myCmd, so a caller reusing the command
    ''' must clear them first.
    ''' </summary>
    Private Sub AddSqlParameter(ByVal name As String, ByVal value As Object)
        Dim p As Object = myCmd.CreateParameter()
        p.ParameterName = name
        p.Value = If(value, "")
        myCmd.Parameters.Add(p)
    End Sub

    ''' <summary>
    ''' SeekCode is a location code; an empty one does nothing. The row's Stcode comes from the
    ''' focused grid row, so the grid must have a focused row before this is called.
    ''' </summary>
    Private Sub ShowLocationfirst(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        mChkLoop = False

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
        Dim mySQL As String = ""
        Dim mStcode As String

        Try

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' The location code alone is not enough: the view is filtered by both item and
            ' location.
            mStcode = GridView.GetFocusedRowCellValue("Stcode")
            mySQL = "Select * From View_stlocation  Where Stcode =" & SqlParam("@Stcode") & " "
            mySQL = mySQL & "And Locationcode =" & SqlParam("@Locationcode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
            End With
            AddSqlParameter("@Stcode", mStcode)
            AddSqlParameter("@Locationcode", SeekCode)
            mySqldr = myCmd.ExecuteReader
            ' Only the first returned row is used; HasRows decides between filling and clearing
            ' the row's location fields.
            mySqldr.Read()
            If mySqldr.HasRows = True Then 'Check Stcode
                With GridView
                    .SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                    .SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("StLayer"))
                    .SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("StBox"))
                    .SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("StChannel"))
                    .SetFocusedRowCellValue(GridView.Columns("SN"), "")
                    ' For a serial-tracked item the first active serial at that location, in SN
                    ' order, is placed in the row.
                    If mySqldr.Item("SNtype") = "Y" Then
                        mySQL = "Select  *  From View_stsn  WHERE  "
                        mySQL = mySQL & " Stcode=" & SqlParam("@Stcode") & " "
                        mySQL = mySQL & " And Locationcode=" & SqlParam("@Locationcode") & " "
                        mySQL = mySQL & " And SNStatus='Y'"
                        mySQL = mySQL & " Order by SN"

                        ' Key values are copied out before the reader is closed, since a closed
                        ' reader can no longer be read and a second command cannot run on this
                        ' connection while the first reader stays open.
                        Dim mSNStcode As Object = mySqldr.Item("Stcode")
                        Dim mSNLocationcode As Object = mySqldr.Item("Locationcode")
                        mySqldr.Close()
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            ' Without this the two parameters from the location query would stay
                            ' on the command and be bound ahead of the new ones, which matters
                            ' most for OleDb's positional binding.
                            .Parameters.Clear()
                        End With
                        AddSqlParameter("@Stcode", mSNStcode)
                        AddSqlParameter("@Locationcode", mSNLocationcode)
                        mySqldr = myCmd.ExecuteReader
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then 'Check Stcode
                            .SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                        Else
                            ' When no active serial exists at that location, the location data
                            ' already written is also cleared, so the row never shows a location
                            ' without a serial for a serial-tracked item.
                            .SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                            .SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                            .SetFocusedRowCellValue(GridView.Columns("Box"), "")
                            .SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                            .SetFocusedRowCellValue(GridView.Columns("SN"), "")
                        End If
                        mySqldr.Close()
                    End If
                End With
            Else
                With GridView
                    .SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Box"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                    .SetFocusedRowCellValue(GridView.Columns("SN"), "")
                End With
            End If

            ' Closes whichever reader is current, which in the serial branch is the second one.
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            ' Errors are reported to the user rather than propagated, so callers continue as if
            ' the lookup had finished.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try

    End Sub

    ''' <summary>
    ''' The picker hands back its choice through myFormParameterStrA; an empty or whitespace-only
    ''' value after the dialog closes means nothing was chosen and no lookup runs.
    ''' </summary>
    Private Sub RpSN_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpSN.ButtonClick
        Dim f As New Frm_seekstSN
        f.TxtStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
        f.TxtStdes.Text = GridView.GetFocusedRowCellValue("Stdes")
        f.Location = New System.Drawing.Point(129, 101)
        f.ShowDialog(Me)
        f.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then ShowStSN(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' SeekCode is a serial number, looked up for the row's Stcode among active serials (SNStatus
    ''' 'Y'). Location, layer, box and channel are taken from the serial record's own columns, not
    ''' from the stock location view.
    ''' </summary>
    Private Sub ShowStSN(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        mChkLoop = False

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
        Dim mySQL As String = ""
        Dim mStcode As String

        Try

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            mStcode = GridView.GetFocusedRowCellValue("Stcode")
            mySQL = "Select  *  From View_stsn  WHERE "
            mySQL = mySQL & " Stcode =" & SqlParam("@Stcode")
            mySQL = mySQL & " And SN =" & SqlParam("@SN")
            mySQL = mySQL & " And SNStatus='Y'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
            End With
            AddSqlParameter("@Stcode", mStcode)
            AddSqlParameter("@SN", SeekCode)
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            If mySqldr.HasRows = True Then 'Check Stcode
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
            myConn.Close()
            ' Recalculation runs on both the found and the not-found paths, after the connection
            ' is closed.
            CalculateCost()
            CalTax()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try

    End Sub
    ''' <summary>
    ''' Returns True and warns the user when LocateDupData finds the focused row's SN value repeated
    ''' in the SN column; returns False at once for an empty grid. mChkLoop is restored on both
    ''' return paths.
    ''' </summary>
    Private Function CheckDupSN() As Boolean

        If GridView.RowCount = 0 Then Return False
        mChkLoop = False

        Dim PR As Integer = GridView.FocusedRowHandle
        Dim myRowCount As Integer = GridView.RowCount
        Dim ch(0) As DevExpress.XtraGrid.Columns.GridColumn
        ch(0) = SN
        Dim nData As String = GridView.GetFocusedRowCellValue("SN")
        Dim myData(0) As Object
        myData(0) = nData


        If LocateDupData(GridView, ch) = True Then
            MessageBox.Show(mChkSNDup, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            mChkLoop = True
            Return True
        End If
        mChkLoop = True
        Return False

    End Function

    ''' <summary>
    ''' Unlike the serial picker, the job number is written to the row without an empty check, so
    ''' whatever myFormParameterStrA holds after the dialog closes replaces the cell.
    ''' </summary>
    Private Sub RpJobNo_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpJobNo.ButtonClick
        Dim f As New Frm_seekjob
        f.Location = New System.Drawing.Point(129, 101)
        f.ShowDialog(Me)
        f.Dispose()
        GridView.SetFocusedRowCellValue(GridView.Columns("JobNo"), myFormParameterStrA)

    End Sub


End Class
