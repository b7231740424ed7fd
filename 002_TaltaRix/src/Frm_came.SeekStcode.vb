' Fills the focused grid row of the form from a stock code, either by looking it up in the
' database or by opening lookup dialogs. ShowSeekStcode picks an OleDb, SQL Server or MySQL
' connection and command from myDatabasetype and reads the stock-location view. For serial-tracked
' items it runs a second query for the first available serial number at the same location.
' AddSeekParameter attaches each value to the shared myCmd and returns the placeholder the chosen
' provider expects. The button handlers get their results back through the shared
' myFormParameterStr fields.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Frm_came
   Inherits System.Windows.Forms.Form

#Region "ShowSeekStcode sub"
   Private Function AddSeekParameter(ByVal mName As String, ByVal mValue As Object) As String
      ' Late binding through Object lets one code path build the parameter object of whichever
      ' provider myCmd belongs to.
      Dim mParam As Object = myCmd.CreateParameter()
      mParam.ParameterName = mName
      mParam.Value = mValue
      myCmd.Parameters.Add(mParam)
      If myDatabasetype = 0 Then Return "?"
      Return mName
   End Function

   Private Sub ShowSeekStcode(ByVal SeekCode As String)
      ' An empty code returns at once, leaving the grid and mChkLoop untouched.
      If SeekCode.Length = 0 Then
         Exit Sub
      End If
      ' mChkLoop stays False while cells are written and is set back to True in Finally, even when
      ' a query fails.
      mChkLoop = False
      ' Any other myDatabasetype value leaves myConn and myCmd holding their previous objects.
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
      Dim mSql, mLocationcode, mSNLayer, mSNBox As String
      Dim mSNChannel As String
      mSql = "" : mLocationcode = "" : mSNLayer = "" : mSNBox = "" : mSNChannel = ""
      mChkLoop = False
      Try
         With myConn
            ' The connection is closed first because ADO.NET does not allow ConnectionString to
            ' change while a connection is open.
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
         End With

         mSql = "Select * From View_stlocationcount Where Stcode=" & AddSeekParameter("@Stcode", SeekCode)
         mSql = mSql & " And  Stitem=1"
         With myCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            mySqldr = .ExecuteReader
         End With
         ' Read moves to the first row and HasRows tells whether anything matched; only that first
         ' row is used.
         mySqldr.Read()
         If mySqldr.HasRows = True Then
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
            GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
            GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationmain"))
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
            GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("StLayer"))
            GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("StBox"))
            GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("StChannel"))
            GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
            GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
            GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))
            ' Quan starts at 1 and Cutquan copies Stcut as a Decimal, so an Stcut of 12 gives a
            ' Cutquan of 12.
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CDec(mySqldr.Item("Stcut")))
            GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), mySqldr.Item("Sttype"))
            ' The location fields are kept in locals because the reader is closed before the
            ' serial query needs them.
            mLocationcode = mySqldr.Item("Locationmain")
            mSNLayer = mySqldr.Item("StLayer")
            mSNBox = mySqldr.Item("StBox")
            mSNChannel = mySqldr.Item("StChannel")
            If mySqldr.Item("SNtype") = "Y" Then
               ' The reader must close before the same connection runs another command. Clearing
               ' the parameters restarts the positional "?" list, so the old @Stcode cannot shift
               ' the new values.
               mySqldr.Close()
               myCmd.Parameters.Clear()
               mSql = "Select  *  From View_stsn  WHERE  Stcode=" & AddSeekParameter("@Stcode", SeekCode) & " "
               mSql = mSql & " And Locationcode=" & AddSeekParameter("@Locationcode", mLocationcode) & " "
               mSql = mSql & " And SNLayer=" & AddSeekParameter("@SNLayer", mSNLayer) & " "
               mSql = mSql & " And SNBox=" & AddSeekParameter("@SNBox", mSNBox) & " "
               mSql = mSql & " And SNChannel=" & AddSeekParameter("@SNChannel", mSNChannel) & " "
               ' Only serials with status 'Y' are matched, and ordering by SN makes the first row
               ' read the lowest one.
               mSql = mSql & " And SNStatus='Y'"
               mSql = mSql & " Order by SN"
               With myCmd
                  .CommandType = CommandType.Text
                  .CommandText = mSql
                  .Connection = myConn
                  mySqldr = .ExecuteReader
               End With
               mySqldr.Read()
               If mySqldr.HasRows = True Then
                  GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                  GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                  GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("SNLayer"))
                  GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("SNBox"))
                  GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("SNChannel"))
               Else
                  ' When no serial is available, the location cells from the first query are
                  ' blanked as well as SN.
                  GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                  GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                  GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                  GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                  GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
               End If
            End If
         Else
            ' With no stock match, the row is reset to defaults: Stitem and Stcut become 1.0, Quan
            ' 1 and Cutquan 0.
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 1.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 1.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")
         End If
         ' The reader and connection are closed before CalculateCost and CalTax, which run only
         ' after the row holds its new values.
         mySqldr.Close()
         myConn.Close()
         CalculateCost()
         CalTax()

         myConn.Close()
      Catch myException As Exception
         ' A failure shows mErrorMsg plus the exception text as a warning; cells written before
         ' the failure keep their values.
         MessageBox.Show(mErrorMsg & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
         myConn.Close()
      Finally
         mChkLoop = True
      End Try
   End Sub
#End Region

   ''' <summary>
   ''' Frm_seekstsale is shown modally. A non-empty myFormParameterStrA afterwards means a choice
   ''' was made, and the six shared fields are then passed to ShowStcode.
   ''' </summary>
   Private Sub RpStcode_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpStcode.ButtonClick
      Dim mFrm As New Frm_seekstsale
      mFrm.Location = New System.Drawing.Point(129, 101)
      mFrm.ShowDialog(Me)
      mFrm.Dispose()
      If myFormParameterStrA.Length > 0 Then
         ShowStcode(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC, myFormParameterStrD, myFormParameterStrE, myFormParameterStrF)
         ' Stcode is written with mChkLoop False, the same flag state ShowSeekStcode uses while it
         ' fills cells.
         mChkLoop = False
         GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), myFormParameterStrA)
         mChkLoop = True
      End If
   End Sub

   Private Sub RpLocationmain_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpLocationmain.ButtonClick
      Dim mFrm As New Frm_seekstlocation
      ' The dialog is seeded with the focused row's code, description, count, cut and serial type
      ' before it opens.
      mFrm.TxtStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
      mFrm.TxtStdes.Text = GridView.GetFocusedRowCellValue("Stdes")
      mFrm.TxtStcount.Text = GridView.GetFocusedRowCellValue("Stcount")
      mFrm.mStcut = CDec(GridView.GetFocusedRowCellValue("Stcut"))
      mFrm.mSNtype = GridView.GetFocusedRowCellValue("SNtype")
      mFrm.Location = New System.Drawing.Point(129, 101)
      mFrm.ShowDialog(Me)
      mFrm.Dispose()
      ' ShowLocationcode runs after every close of the dialog, with whatever the four shared
      ' fields hold at that point.
      ShowLocationcode(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC, myFormParameterStrD)

   End Sub

End Class
