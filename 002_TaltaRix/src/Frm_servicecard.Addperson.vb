' Rebuilds the in-memory person assignments of a service card's items, kept in the
' "Servicecardperson" table of myModule.myDsPerson, by applying template rows from
' myModule.myDsPersonTemp to the items listed in GridView. A connection of the configured provider
' is opened only to fill DataSets with the Servicecardperson columns; nothing is written back to
' the database here. The grid is walked by moving focus row by row and reading Items and Status
' from the focused row. With mChkperson "1", assignments are replaced in bulk for the eligible
' items. Otherwise only the item numbered mChkItem gets the template persons, and every other
' item's rows are carried over through a scratch DataSet.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.data
Imports MySql.data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mChkperson "1" selects bulk mode, mChkItem is the item number that receives the template
    ''' persons in the other mode, and mChktype "Y" limits the work to grid rows with a given
    ''' Status. Any other mChktype treats every grid row alike.
    ''' </summary>
    Public Sub Addperson(ByVal mChkperson As String, ByVal mChkItem As Integer, ByVal mChktype As String)

        ' Codes 0, 1 and 2 pick OleDb, SQL Server and MySQL. Every adapter built below switches on
        ' the same code, so the adapter and the connection come from one provider.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select


        Dim mySql As String = ""

        Try

            With myConn
                ' ADO.NET does not allow ConnectionString to be changed on an open connection, so
                ' an open shared connection is closed before the string is assigned.
                If myConn.State = ConnectionState.Open Then myConn.Close()
                myConn.ConnectionString = myStrConn
                myConn.Open()
            End With

            If mChkperson = "1" Then
                ' The query serves as a table template. Fill gives myDs the Servicecardperson
                ' columns, so NewRow below can build rows with Items, Personcode, Personname,
                ' Labor and Commition.
                mySql = "Select * From Servicecardperson Where Cardno='XXXXBlankXXXX' "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                End Select

                Dim myDs As New DataSet
                myAdapter.Fill(myDs, "Servicecardperson")

                Dim myRow As DataRow
                Dim xRow As Integer

                ' Cells are read through the focused row, so focus is reset to the first row and
                ' then advanced by MoveNext at the end of each pass. xRow only counts passes, and
                ' the visible grid focus moves as a side effect.
                GridView.MoveFirst()
                For xRow = 0 To GridView.RowCount - 1
                    ' With "Y", the rows of items whose Status is "Y" are set aside in myDs and
                    ' appended again at the end. With any other mChktype nothing is saved, and
                    ' every grid item gets the template persons below.
                    If mChktype = "Y" Then
                        If GridView.GetFocusedRowCellValue("Status") = "Y" Then
                            For myI As Integer = 0 To myModule.myDsPerson.Tables("Servicecardperson").Rows.Count - 1
                                ' Every stored row of the focused item is copied, so an item with
                                ' three assigned persons yields three saved rows.
                                If myModule.myDsPerson.Tables("Servicecardperson").Rows(myI).Item("Items") = GridView.GetFocusedRowCellValue("Items") Then
                                    myRow = myDs.Tables("Servicecardperson").NewRow

                                    myRow("Items") = myModule.myDsPerson.Tables("Servicecardperson").Rows(myI).Item("Items")
                                    myRow("Personcode") = myModule.myDsPerson.Tables("Servicecardperson").Rows(myI).Item("Personcode")
                                    myRow("Personname") = myModule.myDsPerson.Tables("Servicecardperson").Rows(myI).Item("Personname")
                                    myRow("Labor") = myModule.myDsPerson.Tables("Servicecardperson").Rows(myI).Item("Labor")
                                    myRow("Commition") = myModule.myDsPerson.Tables("Servicecardperson").Rows(myI).Item("Commition")

                                    myDs.Tables("Servicecardperson").Rows.Add(myRow)
                                End If
                            Next
                        End If
                    End If
                    GridView.MoveNext()
                Next

                'ลบค่าที่ผิด.

                GridView.MoveFirst()

                mySql = "Select * From Servicecardperson Where Cardno='XXXXBlankXXXX' "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                End Select

                ' A fresh fill replaces myDsPerson. When this name resolves to
                ' myModule.myDsPerson, all earlier assignments are dropped here, and only the rows
                ' saved in myDs come back.
                myDsPerson = New DataSet
                myAdapter.Fill(myDsPerson, "Servicecardperson")

                GridView.MoveFirst()
                ' The nested loops add one row per eligible grid item and template row. Two
                ' eligible items and three template persons give six rows, each stamped with its
                ' grid item's Items.
                For xRow = 0 To GridView.RowCount - 1
                    For mIP As Integer = 0 To myModule.myDsPersonTemp.Tables("Servicecardperson").Rows.Count - 1
                        ' With "Y", only items whose Status is "N" receive the template persons.
                        ' The Else part applies them to every grid row.
                        If mChktype = "Y" Then
                            If GridView.GetFocusedRowCellValue("Status") = "N" Then
                                myRow = myModule.myDsPerson.Tables("Servicecardperson").NewRow

                                myRow("Items") = GridView.GetFocusedRowCellValue("Items")
                                myRow("Personcode") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Personcode")
                                myRow("Personname") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Personname")
                                myRow("Labor") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Labor")
                                myRow("Commition") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Commition")

                                myModule.myDsPerson.Tables("Servicecardperson").Rows.Add(myRow)
                            End If
                        Else
                            myRow = myModule.myDsPerson.Tables("Servicecardperson").NewRow
                            myRow("Items") = GridView.GetFocusedRowCellValue("Items")
                            myRow("Personcode") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Personcode")
                            myRow("Personname") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Personname")
                            myRow("Labor") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Labor")
                            myRow("Commition") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Commition")

                            myModule.myDsPerson.Tables("Servicecardperson").Rows.Add(myRow)
                        End If
                    Next
                    GridView.MoveNext()
                Next
                'ลบอันที่ซ้ำ

                GridView.MoveFirst()
                ' The saved rows of Status "Y" items are appended after the template rows.
                ' Example, when the table was reset: grid items 1 (Status "Y", person A) and 2
                ' (Status "N"), with template persons T1 and T2, end as rows 2/T1, 2/T2, 1/A.
                For xRow = 0 To myDs.Tables("Servicecardperson").Rows.Count - 1
                    myRow = myModule.myDsPerson.Tables("Servicecardperson").NewRow

                    myRow("Items") = myDs.Tables("Servicecardperson").Rows(xRow).Item("Items")
                    myRow("Personcode") = myDs.Tables("Servicecardperson").Rows(xRow).Item("Personcode")
                    myRow("Personname") = myDs.Tables("Servicecardperson").Rows(xRow).Item("Personname")
                    myRow("Labor") = myDs.Tables("Servicecardperson").Rows(xRow).Item("Labor")
                    myRow("Commition") = myDs.Tables("Servicecardperson").Rows(xRow).Item("Commition")

                    myModule.myDsPerson.Tables("Servicecardperson").Rows.Add(myRow)
                Next

            Else

                ' In this mode only the item numbered mChkItem receives the template persons, and
                ' the other items keep their assignments. Each grid row is first checked for
                ' whether it already has any.
                Dim myRow As DataRow
                Dim xRow As Integer

                GridView.MoveFirst()
                For xRow = 0 To GridView.RowCount - 1
                    If mChktype = "Y" Then
                        ' With "Y", only grid rows whose Status is "N" are examined. Rows with any
                        ' other Status are skipped entirely.
                        If GridView.GetFocusedRowCellValue("Status") = "N" Then  'Add
                            Dim xRowFind As Integer = 0

                            ' The filter already limits the view to the focused item, so Find on
                            ' the Items sort key only tells whether any row exists for it. A
                            ' result of -1 means the item has no persons yet.
                            Dim myDv As New DataView(myModule.myDsPerson.Tables("Servicecardperson"), "Items= '" & GridView.GetFocusedRowCellValue("Items") & "' ", _
                                                     "Items", DataViewRowState.CurrentRows)

                            xRowFind = myDv.Find(GridView.GetFocusedRowCellValue("Items"))  'หา Person f5

                            ' An item without assignments is touched only when it is mChkItem.
                            ' Other unassigned items stay empty.
                            If xRowFind = -1 Then
                                If mChkItem = GridView.GetFocusedRowCellValue("Items") Then
                                    ' Adds one new row per template person, stamped with the
                                    ' focused item's number.
                                    For mIP As Integer = 0 To myModule.myDsPersonTemp.Tables("Servicecardperson").Rows.Count - 1

                                        myRow = myModule.myDsPerson.Tables("Servicecardperson").NewRow

                                        myRow("Items") = GridView.GetFocusedRowCellValue("Items")
                                        myRow("Personcode") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Personcode")
                                        myRow("Personname") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Personname")
                                        myRow("Labor") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Labor")
                                        myRow("Commition") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Commition")

                                        myModule.myDsPerson.Tables("Servicecardperson").Rows.Add(myRow)

                                    Next
                                    ' mChkItem is passed ByVal, so this changes only the local
                                    ' copy. Setting it to 0 stops later grid rows from matching,
                                    ' so the template is applied at most once per call unless some
                                    ' item is numbered 0.
                                    mChkItem = "0"
                                End If
                            Else
                                ' The focused item already has rows, so the table is rebuilt
                                ' through a scratch set. myDs receives the rows to keep, then the
                                ' template rows if needed. Then myDsPerson is refilled and myDs is
                                ' copied back. This runs for each such grid row, even when nothing
                                ' changes.
                                mySql = "Select * From Servicecardperson Where Cardno='XXXXBlankXXXX' "
                                Select Case myDatabasetype
                                    Case 0
                                        myAdapter = New OleDbDataAdapter
                                        myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                                    Case 1
                                        myAdapter = New SqlDataAdapter
                                        myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                                    Case 2
                                        myAdapter = New MySqlDataAdapter
                                        myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                                End Select

                                Dim myDs As New DataSet
                                myAdapter.Fill(myDs, "Servicecardperson")

                                For mIPe As Integer = 0 To myModule.myDsPerson.Tables("Servicecardperson").Rows.Count - 1
                                    ' Copies every assignment into the scratch set, except those
                                    ' of mChkItem when it is the focused item. With mChkItem = 3
                                    ' focused and rows for items 1, 3, 3 and 5, only the rows for
                                    ' 1 and 5 are kept, and the two rows for 3 are replaced by
                                    ' template rows below.
                                    If mChkItem <> GridView.GetFocusedRowCellValue("Items") OrElse mChkItem <> myModule.myDsPerson.Tables("Servicecardperson").Rows(mIPe).Item("Items") Then
                                        myRow = myDs.Tables("Servicecardperson").NewRow
                                        myRow("Items") = myModule.myDsPerson.Tables("Servicecardperson").Rows(mIPe).Item("Items")
                                        myRow("Personcode") = myModule.myDsPerson.Tables("Servicecardperson").Rows(mIPe).Item("Personcode")
                                        myRow("Personname") = myModule.myDsPerson.Tables("Servicecardperson").Rows(mIPe).Item("Personname")
                                        myRow("Labor") = myModule.myDsPerson.Tables("Servicecardperson").Rows(mIPe).Item("Labor")
                                        myRow("Commition") = myModule.myDsPerson.Tables("Servicecardperson").Rows(mIPe).Item("Commition")

                                        myDs.Tables("Servicecardperson").Rows.Add(myRow)
                                    End If
                                Next

                                ' For any other focused item, the rows of mChkItem are kept
                                ' above. They are replaced when that item's own grid row comes
                                ' up later with Status "N".
                                If mChkItem = GridView.GetFocusedRowCellValue("Items") Then
                                    For mIP As Integer = 0 To myModule.myDsPersonTemp.Tables("Servicecardperson").Rows.Count - 1
                                        myRow = myDs.Tables("Servicecardperson").NewRow

                                        ' Stamped with mChkItem, which equals the focused item at
                                        ' this point.
                                        myRow("Items") = mChkItem
                                        myRow("Personcode") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Personcode")
                                        myRow("Personname") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Personname")
                                        myRow("Labor") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Labor")
                                        myRow("Commition") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Commition")

                                        myDs.Tables("Servicecardperson").Rows.Add(myRow)
                                    Next
                                    ' Once mChkItem is 0, later rebuilds in this loop keep the
                                    ' rows just added instead of dropping them again.
                                    mChkItem = "0"
                                End If

                                mySql = "Select * From Servicecardperson Where Cardno='XXXXBlankXXXX' "
                                Select Case myDatabasetype
                                    Case 0
                                        myAdapter = New OleDbDataAdapter
                                        myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                                    Case 1
                                        myAdapter = New SqlDataAdapter
                                        myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                                    Case 2
                                        myAdapter = New MySqlDataAdapter
                                        myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                                End Select

                                ' This is the same reset as in bulk mode. The copy back below
                                ' restores the rows in myDs order, so the new template rows of
                                ' mChkItem follow all other items' rows.
                                myDsPerson = New DataSet
                                myAdapter.Fill(myDsPerson, "Servicecardperson")

                                ' Copies each kept or new row from the scratch set into
                                ' myModule.myDsPerson, one new row per source row.
                                For mIP As Integer = 0 To myDs.Tables("Servicecardperson").Rows.Count - 1
                                    myRow = myModule.myDsPerson.Tables("Servicecardperson").NewRow
                                    myRow("Items") = myDs.Tables("Servicecardperson").Rows(mIP).Item("Items")
                                    myRow("Personcode") = myDs.Tables("Servicecardperson").Rows(mIP).Item("Personcode")
                                    myRow("Personname") = myDs.Tables("Servicecardperson").Rows(mIP).Item("Personname")
                                    myRow("Labor") = myDs.Tables("Servicecardperson").Rows(mIP).Item("Labor")
                                    myRow("Commition") = myDs.Tables("Servicecardperson").Rows(mIP).Item("Commition")

                                    myModule.myDsPerson.Tables("Servicecardperson").Rows.Add(myRow)
                                Next

                            End If

                        End If

                    Else

                        ' With mChktype other than "Y", every grid row goes through the same
                        ' find-or-rebuild steps, whatever its Status.
                        Dim xRowFind As Integer = 0

                        Dim myDv As New DataView(myModule.myDsPerson.Tables("Servicecardperson"), "Items= '" & GridView.GetFocusedRowCellValue("Items") & "' ", _
                                                 "Items", DataViewRowState.CurrentRows)

                        xRowFind = myDv.Find(GridView.GetFocusedRowCellValue("Items"))  'หา Person f5

                        ' As above, an unassigned item gets the template persons only when it is
                        ' mChkItem. Afterwards mChkItem is cleared to 0.
                        If xRowFind = -1 Then
                            If mChkItem = GridView.GetFocusedRowCellValue("Items") Then
                                For mIP As Integer = 0 To myModule.myDsPersonTemp.Tables("Servicecardperson").Rows.Count - 1

                                    myRow = myModule.myDsPerson.Tables("Servicecardperson").NewRow

                                    myRow("Items") = GridView.GetFocusedRowCellValue("Items")
                                    myRow("Personcode") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Personcode")
                                    myRow("Personname") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Personname")
                                    myRow("Labor") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Labor")
                                    myRow("Commition") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Commition")

                                    myModule.myDsPerson.Tables("Servicecardperson").Rows.Add(myRow)

                                Next
                                mChkItem = "0"
                            End If
                        Else
                            mySql = "Select * From Servicecardperson Where Cardno='XXXXBlankXXXX' "
                            Select Case myDatabasetype
                                Case 0
                                    myAdapter = New OleDbDataAdapter
                                    myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                                Case 1
                                    myAdapter = New SqlDataAdapter
                                    myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                                Case 2
                                    myAdapter = New MySqlDataAdapter
                                    myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                            End Select

                            Dim myDs As New DataSet
                            myAdapter.Fill(myDs, "Servicecardperson")
                            For mIPe As Integer = 0 To myModule.myDsPerson.Tables("Servicecardperson").Rows.Count - 1
                                ' Unlike the Status branch, rows of mChkItem are dropped whichever
                                ' item is focused. They are re-created from the template just
                                ' below when mChkItem is focused. Otherwise the -1 branch
                                ' re-creates them if mChkItem's own grid row comes later and finds
                                ' none. Once mChkItem is 0, only rows with Items 0 are left out.
                                If mChkItem <> myModule.myDsPerson.Tables("Servicecardperson").Rows(mIPe).Item("Items") Then
                                    myRow = myDs.Tables("Servicecardperson").NewRow
                                    myRow("Items") = myModule.myDsPerson.Tables("Servicecardperson").Rows(mIPe).Item("Items")
                                    myRow("Personcode") = myModule.myDsPerson.Tables("Servicecardperson").Rows(mIPe).Item("Personcode")
                                    myRow("Personname") = myModule.myDsPerson.Tables("Servicecardperson").Rows(mIPe).Item("Personname")
                                    myRow("Labor") = myModule.myDsPerson.Tables("Servicecardperson").Rows(mIPe).Item("Labor")
                                    myRow("Commition") = myModule.myDsPerson.Tables("Servicecardperson").Rows(mIPe).Item("Commition")

                                    myDs.Tables("Servicecardperson").Rows.Add(myRow)
                                End If
                            Next

                            ' Here mChkItem is focused and its old rows were just left out, so the
                            ' template persons take their place.
                            If mChkItem = GridView.GetFocusedRowCellValue("Items") Then
                                For mIP As Integer = 0 To myModule.myDsPersonTemp.Tables("Servicecardperson").Rows.Count - 1
                                    myRow = myDs.Tables("Servicecardperson").NewRow

                                    myRow("Items") = mChkItem
                                    myRow("Personcode") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Personcode")
                                    myRow("Personname") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Personname")
                                    myRow("Labor") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Labor")
                                    myRow("Commition") = myModule.myDsPersonTemp.Tables("Servicecardperson").Rows(mIP).Item("Commition")

                                    myDs.Tables("Servicecardperson").Rows.Add(myRow)
                                Next
                                mChkItem = "0"
                            End If

                            mySql = "Select * From Servicecardperson Where Cardno='XXXXBlankXXXX' "
                            Select Case myDatabasetype
                                Case 0
                                    myAdapter = New OleDbDataAdapter
                                    myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                                Case 1
                                    myAdapter = New SqlDataAdapter
                                    myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                                Case 2
                                    myAdapter = New MySqlDataAdapter
                                    myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                            End Select

                            ' The refill and the copy back restore the rebuilt rows, as in the
                            ' Status branch.
                            myDsPerson = New DataSet
                            myAdapter.Fill(myDsPerson, "Servicecardperson")

                            For mIP As Integer = 0 To myDs.Tables("Servicecardperson").Rows.Count - 1
                                myRow = myModule.myDsPerson.Tables("Servicecardperson").NewRow
                                myRow("Items") = myDs.Tables("Servicecardperson").Rows(mIP).Item("Items")
                                myRow("Personcode") = myDs.Tables("Servicecardperson").Rows(mIP).Item("Personcode")
                                myRow("Personname") = myDs.Tables("Servicecardperson").Rows(mIP).Item("Personname")
                                myRow("Labor") = myDs.Tables("Servicecardperson").Rows(mIP).Item("Labor")
                                myRow("Commition") = myDs.Tables("Servicecardperson").Rows(mIP).Item("Commition")

                                myModule.myDsPerson.Tables("Servicecardperson").Rows.Add(myRow)
                            Next

                        End If
                    End If
                    GridView.MoveNext()
                Next
                ' Focus returns to the first row when the loop ends. The MoveLast below then
                ' leaves it on the last row in either mode.
                GridView.MoveFirst()

            End If

            GridView.MoveLast()
            ' The connection is used only for the template fills, so it is closed once the table
            ' has been rebuilt.
            myConn.Close()

        Catch ex As Exception
            ' Any failure, such as a failed late-bound comparison or a missing column, shows
            ' mErrorMsg followed by the exception text. Rows added before the failure remain in
            ' myModule.myDsPerson.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()

        End Try
    End Sub

End Class
