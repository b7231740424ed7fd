' Fills the focused row of the tool-return grid from a tool code: it looks the tool up in
' View_toollocationcount, copies its fields into the row, and for tools whose Toolsntype is "Y" it
' also takes the lowest available serial at that location from View_toolsn. The shared myConn,
' myCmd and mySqldr fields are rebuilt for whichever database type is configured. mChkLoop is
' lowered while cells are written and raised afterwards. The button handlers open lookup dialogs,
' which return their picks through the shared myFormParameterStr fields.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_returntool
    Inherits System.Windows.Forms.Form

  '依資料庫別取得參數標記
  Private Function SqlParamMarker(ByVal Name As String) As String
    ' Type 0 uses OleDb, which takes positional "?" markers; the SqlClient and MySQL providers
    ' take named markers, so "Toolcode" becomes "@Toolcode".
    If myDatabasetype = 0 Then Return "?"
    Return "@" & Name
  End Function

  Private Sub ShowSeekToolcode(ByVal SeekCode As String)
    Dim mySql As String
    Dim myLocation As String

    ' An empty code returns before anything is touched, so the row, the totals and mChkLoop keep
    ' their current values.
    If SeekCode.Length = 0 Then Exit Sub

    ' mChkLoop stays False until the Finally block, which also runs on the Exit Sub in the
    ' not-found branch.
    mChkLoop = False
    '判斷資料庫別
    Select Case myDatabasetype
      ' Any other database type creates no new objects, so the earlier myConn and myCmd are
      ' reused.
      Case 0
        myConn = New OleDbConnection
        myCmd = New OleDbCommand
      Case 1
        myConn = New SqlClient.SqlConnection
        myCmd = New SqlClient.SqlCommand
      Case 2
        myConn = New MySql.Data.MySqlClient.MySqlConnection
        myCmd = New MySql.Data.MySqlClient.MySqlCommand
    End Select


    mySql = ""
    Try
      With myConn
        If .State = ConnectionState.Open Then
          .Close()
        End If
        '設定資料庫連線
        .ConnectionString = myStrConn

        '開啟資料庫連線
        .Open()
      End With
      '設定讀取資料
      'For Opendata
      '讀取商品資料
      mySql = "Select * From View_toollocationcount Where Toolcode=" & SqlParamMarker("Toolcode")
      mySql = mySql + " And  Toolitem=1"
      With myCmd
        '設定查詢指令
        .CommandType = CommandType.Text
        .CommandText = mySql
        .Parameters.Clear()
        ' With OleDb the "?" markers bind by position, not by name, so the AddWithValue calls must
        ' follow the order of the markers in the SQL text.
        .Parameters.AddWithValue("@Toolcode", SeekCode)

        '設定對應connection
        .Connection = myConn

        '取得查詢資料
        mySqldr = .ExecuteReader
      End With
      ' Only the first matching row is used; HasRows reports whether the result has any rows at
      ' all, whatever Read returned.
      mySqldr.Read()
      If mySqldr.HasRows = True Then
        GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), mySqldr.Item("Toolcode"))
        GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), mySqldr.Item("Tooldes"))
        GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), mySqldr.Item("Toolitem"))
        GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), mySqldr.Item("Usecount"))
        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationmain"))
        GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), mySqldr.Item("Toolcut"))
        GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
        GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), mySqldr.Item("Toolsntype")) '自動填入1
        ' A new line starts at quantity 1, so Sumcost is simply Cost; for example, a Cost of 250
        ' gives a Sumcost of 250.
        GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
        GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), CDec(mySqldr.Item("Toolcut")))
        GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), mySqldr.Item("Cost"))
        GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mySqldr.Item("Cost"))
      Else

        ' This branch closes the reader and connection itself because its Exit Sub skips the
        ' closing steps further down.
        mySqldr.Close()
        myConn.Close()

        GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), 0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0)

        ' A code that was not found still recalculates the totals before leaving here.
        CalTempall()
        CalcalateCost()
        Exit Sub

      End If
      ' Locationmain is saved before the reader closes because the serial query below reuses myCmd
      ' and mySqldr.
      myLocation = mySqldr.Item("Locationmain")
      If mySqldr.Item("Toolsntype") = "Y" Then
        mySqldr.Close()
        '讀取備品序號資料
        '組合SQL
        mySql = "Select  *  From View_toolsn  WHERE  Toolcode=" & SqlParamMarker("Toolcode") & " "
        mySql = mySql + " And Locationcode=" & SqlParamMarker("Locationcode") & " "
        mySql = mySql + " And SNStatus='Y'"
        ' Ordering by SN makes the first row read the lowest serial among units with SNStatus 'Y'
        ' at the tool's location.
        mySql = mySql + " Order by SN"

        With myCmd
          '設定查詢指令
          .CommandType = CommandType.Text
          .CommandText = mySql
          .Parameters.Clear()
          .Parameters.AddWithValue("@Toolcode", SeekCode)
          .Parameters.AddWithValue("@Locationcode", myLocation)
          '設定對應connection
          .Connection = myConn
          '取得查詢資料
          mySqldr = .ExecuteReader
        End With
        mySqldr.Read()
        If mySqldr.HasRows = True Then
          GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
          GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
        Else
          ' When no serial is available, both SN and Locationmain are cleared, so the row no
          ' longer shows a location either.
          GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
          GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
        End If
        mySqldr.Close()
      End If

      ' Totals are recalculated only after every cell of the row has been written.
      CalTempall()
      CalcalateCost()
      myConn.Close()
    Catch ex As Exception
      ' Any failure in connecting, querying or writing cells is reported with the mErrorMsg
      ' prefix, and the connection is then closed.
      MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      myConn.Close()
    Finally
      mChkLoop = True
    End Try
  End Sub

  Private Sub RpToolcode_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpToolcode.ButtonClick
    ' The tool picker returns its choice through myFormParameterStrA, B and C, and an empty A
    ' means nothing was chosen.
    Dim Frm As Frm_seektooldata = New Frm_seektooldata()
    Frm.Location = New Point(129, 101)
    Frm.ShowDialog(Me)
    If myFormParameterStrA.Length > 0 Then
      Call ShowToolcode(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC)
      ' mChkLoop is lowered around this write in the same way ShowSeekToolcode does around its own
      ' writes.
      mChkLoop = False
      GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), myFormParameterStrA)
      mChkLoop = True
    End If

  End Sub

  Private Sub RpLocationmain_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpLocationmain.ButtonClick
    Dim Frm As Frm_seektoollocation = New Frm_seektoollocation
    ' The location dialog is filled from the focused row, and ShowLocationcode runs afterwards
    ' even if no location was picked.
    Frm.TxtToolcode.Text = GridView.GetFocusedRowCellValue("Toolcode")
    Frm.TxtTooldes.Text = GridView.GetFocusedRowCellValue("Tooldes")
    Frm.TxtToolcount.Text = GridView.GetFocusedRowCellValue("Toolcount")
    Frm.mToolcut = GridView.GetFocusedRowCellValue("Toolcut")
    Frm.mToolsntype = GridView.GetFocusedRowCellValue("Toolsntype")

    Frm.ShowDialog(Me)
    Call ShowLocationcode(myFormParameterStrA)
  End Sub

  Private Sub RpToolcount_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpToolcount.ButtonClick
    Dim Frm As Frm_seektoolcount = New Frm_seektoolcount
    Frm.TxtToolcode.Text = GridView.GetFocusedRowCellValue("Toolcode")
    Frm.TxtTooldes.Text = GridView.GetFocusedRowCellValue("Tooldes")
    Frm.ShowDialog(Me)
    ' ShowToolcount runs on every close of the dialog, but the Toolitem cell is only overwritten
    ' when a value came back.
    Call ShowToolcount(myFormParameterStrA)
    If myFormParameterStrA.Length > 0 Then
      GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), myFormParameterStrA)
    End If

  End Sub


End Class
