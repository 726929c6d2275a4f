' Shows a picker of items linked through the ItemsAlternative table to the item in ItemSearchNo,
' plus a second grid with the units and prices of the highlighted item, and hands the chosen row
' back through public fields. The caller must set ItemSearchNo, directly or through GETITEMSNO,
' before the form loads, because Load queries with it. The row paint handler refills the unit grid
' from the selected row. Enter, F6, a double click or OK copy the selected row into the public
' fields and close; Escape and Undo clear only the number and name before closing.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmSearchItemsAlternative
    Private Clsmain As New ClsClasses
    ''' <summary>
    ''' Tb, Ad and cmd back the item grid DGVINVOICE.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' TbU, AdU and cmdU back the unit grid DataGridViewUnit.
    ''' </summary>
    Dim TbU As New DataSet
    Dim AdU As SqlDataAdapter
    Dim cmdU As SqlCommandBuilder

    ''' <summary>
    ''' Result fields read by the caller after the form closes. If nothing is selected they keep
    ''' whatever value they had before.
    ''' </summary>
    Public ItemSearchName As String = ""
    Public ItemSearchNo As String = ""
    Public WareSearchNo As String = ""
    Public ItemTax As String = ""

    Public BacthSearchNo As String = ""
    ''' <summary>
    ''' PermissionString is read after the item grid is filled, and it is read again on Shown.
    ''' </summary>
    Private Sub FrmSearchItemsAlternative_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetting()
        FillGridSearch()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

    End Sub
    Sub GetSetting()
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd = New SqlCommand
            cmd.Connection = con
            con.Open()
            cmd.CommandText = "SELECT PriceDeci,QtyDeci FROM  SettingSystem"
            Dim DrSetting As SqlDataReader = cmd.ExecuteReader
            If DrSetting.Read Then
                Price3 = DrSetting("PriceDeci")
                ' The price format's decimal count is the length of PriceDeci's text minus 2, so a
                ' value held as "0.000" gives 5 - 2 = 3 and the format "N3".
                Price3D = Val(Len(Price3)) - 2
            End If
            cmd.Dispose()
            DrSetting.Close()
            con.Close()
            DataGridViewUnit.Columns("UnitPriceCostOpen").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns("UnitPriceCost").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns("UnitWholePrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns("UnitMinSalesPrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns("UnitPriceAverage").DefaultCellStyle.Format = "N" & Price3D

            DataGridViewUnit.Columns("UnitSalesPrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns("UnitSalesPriceTax").DefaultCellStyle.Format = "N" & Price3D
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only stores the item number for FillGridSearch. It must run before Load to have any effect.
    ''' It returns Nothing.
    ''' </summary>
    Function GETITEMSNO(ByVal ItemNo As String)
        ItemSearchNo = ItemNo

    End Function



    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            GetDataSelected()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridViewUnit_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridViewUnit.CellFormatting
        Try
            Dim ClsPer As New ClsPermissions
            ' Users without the EditDeleteProductCost permission see the three cost columns
            ' masked. Each value becomes as many asterisks as its formatted text has characters,
            ' so 1,250.00 shows as ********.
            If Not ClsPer.HasPermission(PermissionString, ePermissions.EditDeleteProductCost) Then
                If DataGridViewUnit.Columns(e.ColumnIndex).Name.Equals("UnitPriceAverage") Or DataGridViewUnit.Columns(e.ColumnIndex).Name.Equals("UnitPriceCost") Or DataGridViewUnit.Columns(e.ColumnIndex).Name.Equals("UnitPriceCostOpen") Then

                    If e.Value IsNot Nothing Then
                        e.Value = New String("*", e.Value.ToString().Length)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Renumbers Sr1 from 1 over every row except the new-row placeholder each time rows are added,
    ''' so the numbers stay sequential after a refill.
    ''' </summary>
    Private Sub DataGridViewUnit_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridViewUnit.RowsAdded
        Try
            Dim totalRecord As Integer = 1
            For Each row As DataGridViewRow In DataGridViewUnit.Rows
                If Not row.IsNewRow Then
                    row.Cells("Sr1").Value = totalRecord
                    totalRecord += 1
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub




    ''' <summary>
    ''' Qty is the selected item's available quantity. QtyAv converts it into whole units of each
    ''' row's size: with 24 available and a unit of 12, Round(24/12,0) gives 2. UnitSalesPriceTax
    ''' adds AmountVan percent to the sales price: 100 with AmountVan 15 gives 115.00.
    ''' </summary>
    Private Sub FillGridSearchUnit(ByVal Qty As String)
        Try
            Dim MName As String = ""
            ' The name column follows currentLanguage. Only "ar-Sa" and "en-Us" are mapped.
            If currentLanguage = "ar-Sa" Then
                MName = "MName"
            ElseIf currentLanguage = "en-Us" Then
                MName = "MNameEng"
            End If
            AdU = New SqlDataAdapter("SELECT  " & MName & " as MName,Qty,Round(" & Qty & "/Qty,0) as QtyAv,UnitPriceCostOpen,UnitPriceAverage,UnitPriceCost,UnitWholePrice,UnitMinSalesPrice,UnitSalesPrice,Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2) as UnitSalesPriceTax " & _
                                          " FROM    ViewUnits   where  " & _
                                          "ItemID =@ItemID and BranchID=@BranchID order by Qty ", SqlConstring)
            ' The item comes from the grid's current row, while Qty comes from the caller's
            ' selected row.
            AdU.SelectCommand.Parameters.AddWithValue("@ItemID", Convert.ToString(DGVINVOICE.CurrentRow.Cells("ItemID").Value))
            AdU.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmdU = New SqlCommandBuilder(AdU)
            ' Clearing before Fill keeps a refill from appending to the previous item's units.
            TbU.Clear()
            AdU.Fill(TbU, "T")
            DataGridViewUnit.DataSource = TbU.Tables("T")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FillGridSearch()
        Try
            Dim str As String = ""
            Dim ItemWharehouName As String = ""
            Dim WarehouseTrail As String = ""
            ' A WarehousePosID of "0" means no warehouse filter. Otherwise the clause and its
            ' parameter are both added, here and in the fallback query.
            If WarehousePosID <> "0" Then
                str &= "  And WareHouseID =@WareHouseID"
            End If
            If currentLanguage = "ar-Sa" Then
                ItemWharehouName = "ItemName"
                WarehouseTrail = "WarehouseName"
            ElseIf currentLanguage = "en-Us" Then
                ItemWharehouName = "ItemNameEng"
                WarehouseTrail = "WarehouseNameEng"
            End If
            ' First pass: items whose ItemsAlternative rows name the searched item as their
            ' AlterItem. ItemName appends " # " and the batch when BatchNo is not empty, while
            ' ItemName1 keeps the bare name for the result. Only active items (StatsItems=0) in
            ' the current branch are returned.
            Ad = New SqlDataAdapter("SELECT  ROW_NUMBER() OVER(ORDER BY ItemID) as Sr,ItemID,Case When  BatchNo ='' then " & ItemWharehouName & "  else " & ItemWharehouName & "  +' # '+ BatchNo end  as ItemName,(Select TOP 1 AlterNotes from ItemsAlternative where ItemID=ViewItems.ItemID) as AlterNotes," & WarehouseTrail & " as WarehouseName,WareHouseID,Units,BatchNo,QuantityAv,AmountVan," & ItemWharehouName & " as ItemName1,Location FROM    ViewItems   where  BranchID=@BranchID and  StatsItems=0 and  (ItemID in (Select ItemID from ItemsAlternative where  AlterItem=@ItemSearchNo))  " & str & " ORDER BY ItemID ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemSearchNo", ItemSearchNo)
            If WarehousePosID <> "0" Then
                Ad.SelectCommand.Parameters.AddWithValue("@WareHouseID", WarehousePosID)
            End If
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "T")
            ' Fallback when no item points at the searched one. It lists the searched item's own
            ' AlterItem entries, plus the other items that share any of those AlterItem values
            ' with it.
            If Tb.Tables("T").Rows.Count = 0 Then
                Ad = New SqlDataAdapter("SELECT  ROW_NUMBER() OVER(ORDER BY ItemID) as Sr,ItemID,Case When  BatchNo ='' then " & ItemWharehouName & "  else " & ItemWharehouName & "  +' # '+ BatchNo end  as ItemName,(Select TOP 1 AlterNotes from ItemsAlternative where ItemID=ViewItems.ItemID) as AlterNotes," & WarehouseTrail & " as WarehouseName,WareHouseID,Units,BatchNo,QuantityAv,AmountVan," & ItemWharehouName & " as ItemName1,Location FROM    ViewItems   where  BranchID=@BranchID and  StatsItems=0 and  ((ItemID in (Select AlterItem from ItemsAlternative where  ItemID=@ItemSearchNo)) OR (ItemID in ((Select ItemID from ItemsAlternative where ItemID<>@ItemSearchNo and  AlterItem in (Select AlterItem from ItemsAlternative where  ItemID=@ItemSearchNo))))) " & str & " ORDER BY ItemID ", SqlConstring)
                Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
                Ad.SelectCommand.Parameters.AddWithValue("@ItemSearchNo", ItemSearchNo)
                If WarehousePosID <> "0" Then
                    Ad.SelectCommand.Parameters.AddWithValue("@WareHouseID", WarehousePosID)
                End If
                cmd = New SqlCommandBuilder(Ad)
                Tb.Clear()
                Ad.Fill(Tb, "T")
            End If
            DGVINVOICE.DataSource = Tb.Tables("T")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Escape cancels and F6 acts like OK, but only while BtnOk is enabled. The function returns
    ''' its default False, so the key still goes on to normal processing.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ItemSearchNo = ""
            ItemSearchName = ""
            Me.Close()
        End If
        If keyData = Keys.F6 Then
            If BtnOk.Enabled = True Then
                GetDataSelected()
                Me.Close()
            End If

        End If
    End Function
    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog. Bad cell values are
    ''' ignored.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            Dim str As String = ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the user's permission string for this branch so the cost masking uses the current
    ''' value.
    ''' </summary>
    Private Sub FrmSearchItemsAlternative_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Suppressing Enter on key down stops the grid from moving to the next row. KeyUp then takes
    ''' the row that was selected when Enter was pressed.
    ''' </summary>
    Private Sub DGVINVOICE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVINVOICE.KeyDown
        If e.KeyCode = Keys.Enter Then

            e.SuppressKeyPress = True

        End If
    End Sub

    Private Sub DGVINVOICE_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVINVOICE.KeyUp
        If (e.KeyData = Keys.Enter) Then

            GetDataSelected()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing without a selected row. ItemTax is parsed with Val, so non-numeric text becomes
    ''' 0 before it is stored back as a string.
    ''' </summary>
    Private Sub GetDataSelected()
        If DGVINVOICE.Rows.Count > 0 And DGVINVOICE.SelectedRows.Count > 0 Then
            ItemSearchNo = DGVINVOICE.SelectedRows(0).Cells("ItemID").Value.ToString
            ItemSearchName = DGVINVOICE.SelectedRows(0).Cells("ItemName1").Value.ToString
            WareSearchNo = DGVINVOICE.SelectedRows(0).Cells("WareHouseID").Value.ToString
            ItemTax = Val(DGVINVOICE.SelectedRows(0).Cells("AmountVan").Value.ToString)
            BacthSearchNo = DGVINVOICE.SelectedRows(0).Cells("BatchNo").Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' This runs after each painted row, so the unit grid is re-queried on every repaint and
    ''' follows the current selection.
    ''' </summary>
    Private Sub DGVINVOICE_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        If DGVINVOICE.SelectedRows.Count > 0 Then
            FillGridSearchUnit(DGVINVOICE.SelectedRows(0).Cells("QuantityAv").Value.ToString)
        End If
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        GetDataSelected()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancelling clears ItemSearchNo and ItemSearchName but leaves WareSearchNo, ItemTax and
    ''' BacthSearchNo unchanged.
    ''' </summary>
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        ItemSearchNo = ""
        ItemSearchName = ""
        Me.Close()

    End Sub
End Class
