' Links branches to warehouses. On load it fills LisBSearch with BranchsAndWarehouse rows whose
' BWType is "0" and the CKBWareHouse checklist with rows whose BWType is 1, then ticks the
' warehouses already stored for the selected branch in BaracnhAndWarehouseReleted. The flag t
' separates ticks made by the form from ticks made by the user. Only user ticks reach the
' ItemCheck handler's delete/insert statements and the SaveAllTransfer log.
Imports System.Data.SqlClient


Public Class FrmReleltedBranch
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' "0" while the form sets check marks itself; "1" once the mouse has moved over the warehouse
    ''' list. CKBWareHouse_ItemCheck writes to the database only when this is "1".
    ''' </summary>
    Dim t As String = "0"

    Private Sub FrmReleltedBranch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only "ar-Sa" and "en-Us" fill the lists, using the Arabic or the English name column;
        ' any other value leaves both lists empty.
        Dim StStoreType As String = currentLanguage
        If StStoreType = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", LisBSearch)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CKBWareHouse)
        ElseIf StStoreType = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", LisBSearch)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CKBWareHouse)
        End If

        ' Called directly so the warehouses linked to the branch selected at start are ticked when
        ' the form opens.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub

#Region "ProcessCmdKey"
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Enter is turned into a Tab so it moves focus to the next control.
        If keyData = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
#End Region

#Region "Functions"

    Public Sub CheckValues(ByVal s As String)
        Try
            ' Each item is selected in turn so that SelectedValue reports that item's value; every
            ' item whose value equals s as text gets ticked.
            For ind As Integer = 0 To CKBWareHouse.Items.Count - 1
                CKBWareHouse.SelectedIndex = ind
                If s = CKBWareHouse.SelectedValue Then
                    CKBWareHouse.SetItemChecked(ind, True)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

#End Region

#Region "events"

    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        ' Reset first so the unticking and reticking below pass through ItemCheck without any
        ' database writes.
        t = "0"
        Try
            ' All marks are cleared so only the rows of the newly selected branch end up ticked.
            For ind As Int16 = 0 To CKBWareHouse.Items.Count - 1
                CKBWareHouse.SetItemChecked(ind, False)
            Next
            If CKBWareHouse.Items.Count > 0 Then

                Using objConnection As New SqlClient.SqlConnection()
                objConnection.ConnectionString = SqlConstring
                Dim objTrans As Data.SqlClient.SqlCommand = New SqlClient.SqlCommand
                objTrans.Connection = objConnection

                Dim DRow As SqlClient.SqlDataReader
                objConnection.Open()
                objTrans.CommandText = "Select * from BaracnhAndWarehouseReleted " & _
                " where BranchID=@BranchID "
                objTrans.Parameters.AddWithValue("@BranchID", LisBSearch.SelectedValue)
                DRow = objTrans.ExecuteReader()
                ' Each stored WarehouseID for the branch is matched against the checklist by
                ' CheckValues.
                While DRow.Read()
                    CheckValues(DRow("WarehouseID").ToString)
                End While

                DRow.Close()
                objConnection.Close()
                End Using
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub CKBWareHouse_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CKBWareHouse.ItemCheck
        Try
            Using objConnection As New SqlClient.SqlConnection()
            objConnection.ConnectionString = SqlConstring
            Dim objTrans As Data.SqlClient.SqlCommand = New SqlClient.SqlCommand
            objTrans.Connection = objConnection
            objConnection.Open()

            If t = "1" Then
                ' NewValue 1 is CheckState.Checked and 0 is Unchecked; Indeterminate (2) matches
                ' neither case, so nothing is written.
                Select Case CInt(e.NewValue)
                    Case 1
                        ' Removing any existing pair before inserting means re-ticking an item
                        ' does not add a second row for the same branch and warehouse.
                        objTrans.CommandText = "Delete from BaracnhAndWarehouseReleted where BranchID=@BranchID and " _
                        & " WarehouseID=@WarehouseID"
                        objTrans.Parameters.AddWithValue("@BranchID", Me.LisBSearch.SelectedValue)
                        objTrans.Parameters.AddWithValue("@WarehouseID", CKBWareHouse.SelectedValue)
                        objTrans.ExecuteNonQuery()

                        ' Reuses the two parameters already added, since the command keeps its
                        ' Parameters collection between statements.
                        objTrans.CommandText = "Insert into BaracnhAndWarehouseReleted" & _
                            " ([BranchID],[WarehouseID]) " & _
                            "VALUES(@BranchID,@WarehouseID)"
                        objTrans.ExecuteNonQuery()
                        ' Logs the addition with the current branch value; the removal below logs
                        ' with 2 in place of 0.
                        Clsmain.SaveAllTransfer("إضافه ربط فرع بمستودع", 25, 0, Me.LisBSearch.SelectedValue, 0)

                    Case 0
                        objTrans.CommandText = "delete from BaracnhAndWarehouseReleted where BranchID=@BranchID and " _
                        & " WarehouseID=@WarehouseID"
                        objTrans.Parameters.AddWithValue("@BranchID", Me.LisBSearch.SelectedValue)
                        objTrans.Parameters.AddWithValue("@WarehouseID", CKBWareHouse.SelectedValue)
                        objTrans.ExecuteNonQuery()
                        Clsmain.SaveAllTransfer("حذف ربط فرع بمستودع", 25, 2, Me.LisBSearch.SelectedValue, 0)
                        objConnection.Close()
                End Select
            End If
            objConnection.Close()
            End Using
        Catch ex As Exception
            If t = "1" Then
                ' When a user tick fails, NewValue is reset to CurrentValue so the check mark
                ' stays as it was before the click.
                e.NewValue = e.CurrentValue
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

#Region "DontTouchGridView"
    Private Sub CKBWareHouse_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CKBWareHouse.MouseMove
        ' Stays "1" until another branch is selected, so every later check change is treated as
        ' made by the user.
        t = "1"
    End Sub
#End Region

    Private Sub CKBWareHouse_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKBWareHouse.SelectedIndexChanged

    End Sub

#End Region

End Class
