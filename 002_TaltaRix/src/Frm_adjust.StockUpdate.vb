' Applies a focused grid row's quantity to the database inside a shared transaction. CalcQuan adds
' the row's quantity (Quan times Stcut) to the matching Opendetail line's Returnquan. It then
' marks that line's Stockstatus 'N' once Returnquan reaches Cutquan. AddStock, for rows whose
' Cuttype is "Y", adds the same quantity to one Stcodelocation slot and rewrites Stcodemain.Stquan
' as the sum of all the item's locations; for serial-tracked rows it also sets SNStatus to 'Y'.
' Both reuse the form's myCmd, myConn, myTr and mySqldr, so every statement joins the transaction
' in myTr, and the reader must be closed before the command runs again.
Partial Public Class Frm_adjust
    Inherits System.Windows.Forms.Form

#Region "Custom Sub"

    ''' <summary>
    ''' Records returned quantity against the Opendetail line keyed by Stcode, Refdoc (as Docno) and
    ''' RefID (as Item), and closes that line once it is fully returned.
    ''' </summary>
    Private Sub CalcQuan()
        Dim StLayer As Object
        Dim StBox As Object
        Dim StChannel As Object
        Dim StSNtype As String
        Dim StSN As String
        Dim IVDetailDocno As String
        Dim IVDetailRefID As String
        Dim IVDetailQty As Decimal
        Dim StCutType As Object
        Dim StCut As Decimal
        Dim StQty As Decimal
        Dim Stcode As Object
        Dim StLocationCode As Object
        Dim cmdtext As String
        ' Every value comes from whichever GridView row is focused at call time, so the row being
        ' processed must be focused first.
        Stcode = GridView.GetFocusedRowCellValue("Stcode")
        StCutType = GridView.GetFocusedRowCellValue("Cuttype")
        StLocationCode = GridView.GetFocusedRowCellValue("Locationmain")
        StLayer = GridView.GetFocusedRowCellValue("Layer")
        StBox = GridView.GetFocusedRowCellValue("Box")
        StChannel = GridView.GetFocusedRowCellValue("Channel")
        StSNtype = GridView.GetFocusedRowCellValue("SNtype")
        StSN = GridView.GetFocusedRowCellValue("SN")
        ' Quan and Stcut are converted implicitly to Decimal, so an empty (DBNull) cell throws
        ' here before any SQL runs.
        IVDetailQty = GridView.GetFocusedRowCellValue("Quan")
        StCut = GridView.GetFocusedRowCellValue("Stcut")
        ' For example, Quan 3 with Stcut 12 gives StQty 36, which is the amount added to
        ' Returnquan.
        StQty = IVDetailQty * StCut
        IVDetailDocno = GridView.GetFocusedRowCellValue("Refdoc")
        IVDetailRefID = GridView.GetFocusedRowCellValue("RefID")

        ' StQty goes into the SQL text as its string form, while the key columns are passed as
        ' parameters.
        cmdtext = "Update Opendetail Set Returnquan=Returnquan+" & StQty & " "
        cmdtext = cmdtext & " Where Stcode=@Stcode And Docno=@Docno "
        cmdtext = cmdtext & " AND Item=@Item "

        With myCmd

            .CommandType = CommandType.Text
            .CommandText = cmdtext
            ' Clearing is required because myCmd is shared and still holds parameters from its
            ' previous statement.
            .Parameters.Clear()
            .Parameters.AddWithValue("@Stcode", Stcode)
            .Parameters.AddWithValue("@Docno", IVDetailDocno)
            .Parameters.AddWithValue("@Item", IVDetailRefID)
            .Connection = myConn
            .Transaction = myTr
            .ExecuteNonQuery()

        End With

        cmdtext = "Select * From  Opendetail Where  Stcode=@Stcode  And Docno=@Docno "
        cmdtext = cmdtext & " AND Item=@Item "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = cmdtext
            .Parameters.Clear()
            .Parameters.AddWithValue("@Stcode", Stcode)
            .Parameters.AddWithValue("@Docno", IVDetailDocno)
            .Parameters.AddWithValue("@Item", IVDetailRefID)
            .Connection = myConn
            .Transaction = myTr
            mySqldr = .ExecuteReader()
        End With
        ' If no Opendetail line matches, HasRows is False and nothing else is changed.
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            ' For example, with Cutquan 50 and Returnquan 14 before the update, adding 36 gives
            ' 50, and 50 <= 50 sets Stockstatus 'N'. A Returnquan above Cutquan also qualifies.
            If mySqldr.Item("Cutquan") <= mySqldr.Item("Returnquan") Then
                ' The reader is closed first because the shared connection cannot run another
                ' command while it is open.
                mySqldr.Close()
                cmdtext = "Update Opendetail Set Stockstatus='N' "
                cmdtext = cmdtext & " Where Stcode=@Stcode And Docno=@Docno "
                cmdtext = cmdtext & " AND Item=@Item "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = cmdtext
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stcode", Stcode)
                    .Parameters.AddWithValue("@Docno", IVDetailDocno)
                    .Parameters.AddWithValue("@Item", IVDetailRefID)
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If

        Else
            mySqldr.Close()
        End If

        ' This covers both branches; closing an already closed data reader has no effect.
        mySqldr.Close()

    End Sub

    ''' <summary>
    ''' Puts the focused row's quantity back into stock at its location slot and then recomputes the
    ''' item's total.
    ''' </summary>
    Private Sub AddStock()

        Dim StLayer As String
        Dim StBox As String
        Dim StChannel As String
        Dim StSNtype As String
        Dim StSN As String
        Dim IVDetailQty As Decimal
        Dim StCutType As Object
        Dim StCut As Decimal
        Dim StQty As Decimal
        Dim StLocationCode As String
        Dim Stcode As Object
        Dim cmdtext As String
        Stcode = GridView.GetFocusedRowCellValue("Stcode")
        StCutType = GridView.GetFocusedRowCellValue("Cuttype")
        IVDetailQty = GridView.GetFocusedRowCellValue("Quan")
        StCut = GridView.GetFocusedRowCellValue("Stcut")
        StQty = IVDetailQty * StCut
        StLocationCode = GridView.GetFocusedRowCellValue("Locationmain")
        StLayer = GridView.GetFocusedRowCellValue("Layer")
        StBox = GridView.GetFocusedRowCellValue("Box")
        StChannel = GridView.GetFocusedRowCellValue("Channel")
        StSNtype = GridView.GetFocusedRowCellValue("SNtype")
        StSN = GridView.GetFocusedRowCellValue("SN")

        ' Only rows with Cuttype "Y" change stock; any other value leaves every table untouched.
        If StCutType <> "Y" Then

        Else

            ' The slot is matched by location, layer, box and channel. If no slot matches, no row
            ' changes, but the total below is still recomputed.
            cmdtext = "Update Stcodelocation Set Locationquan=Locationquan+" & StQty
            cmdtext = cmdtext & " Where Stcode=@Stcode "
            cmdtext = cmdtext & "AND Locationcode=@Locationcode And Stlayer=@Layer And Stbox=@Box And Stchannel=@Channel "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = cmdtext
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", Stcode)
                .Parameters.AddWithValue("@Locationcode", StLocationCode)
                .Parameters.AddWithValue("@Layer", StLayer)
                .Parameters.AddWithValue("@Box", StBox)
                .Parameters.AddWithValue("@Channel", StChannel)
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Sums every location row of the item, not only the slot just updated; for example,
            ' slots holding 10 and 26 give 36.
            cmdtext = "Select Sum(Locationquan) As Locationquans From Stcodelocation Where  Stcode=@Stcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = cmdtext
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", Stcode)
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            Dim StLocationquans As Decimal
            ' An aggregate without GROUP BY returns one row even when the item has no locations,
            ' so this branch is the normal path.
            If mySqldr.HasRows = True Then
                ' SUM returns NULL when no location rows match, and that is stored as zero.
                If IsDBNull(mySqldr.Item("Locationquans")) = True Then
                    StLocationquans = 0
                Else
                    StLocationquans = mySqldr.Item("Locationquans")
                End If

                mySqldr.Close()
                ' Stquan is overwritten with the summed total rather than incremented, so it
                ' always equals the sum of the location rows.
                cmdtext = "Update Stcodemain Set Stquan=" & StLocationquans
                cmdtext = cmdtext & " Where Stcode=@Stcode"

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = cmdtext
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stcode", Stcode)
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With

            Else
                mySqldr.Close()
            End If

            ' For serial-tracked rows, the specific serial at the same location, layer, box and
            ' channel is also set to status 'Y'.
            If StSNtype = "Y" Then
                cmdtext = "Update StcodeSN Set SNStatus ='Y' " & " Where Stcode=@Stcode "
                cmdtext = cmdtext & " And Locationcode=@Locationcode And SN=@SN And "
                cmdtext = cmdtext & " SNLayer=@Layer And SNBox=@Box And SNChannel=@Channel "


                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = cmdtext
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stcode", Stcode)
                    .Parameters.AddWithValue("@Locationcode", StLocationCode)
                    .Parameters.AddWithValue("@SN", StSN)
                    .Parameters.AddWithValue("@Layer", StLayer)
                    .Parameters.AddWithValue("@Box", StBox)
                    .Parameters.AddWithValue("@Channel", StChannel)
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If
        End If

    End Sub

#End Region

End Class
