' Lets the user search for an item and pick one, showing matching item rows, the item groups, and
' the selected item's units and prices from the database. On load the price format is read, groups
' are listed, and items are filtered by the search number or name put in the public fields.
' Clicking a group refilters items by that group, and painting the item grid reloads the units for
' the selected row. Double-click, Enter, F6 or OK copy the chosen row into the public fields and
' close the form. Escape or Undo clears the search fields instead, so the caller can tell nothing
' was chosen.
Imports System.Data.SqlClient
Imports Classes.ClsMain
Imports ClassesMain
Imports Classes
Public Class FrmSearchItemsAll
    Dim Clsmain As New ClsClasses

    ''' <summary>
    ''' The three datasets back the item grid, the unit grid and the group grid, in that order; each
    ''' is cleared and refilled on every reload.
    ''' </summary>
    Dim Tb, TbU, TbG As New DataSet
    Dim Ad, AdU, AdG As SqlDataAdapter
    Dim cmd, cmdU, cmdG As SqlCommandBuilder
    ''' <summary>
    ''' Public fields are both input and output: the caller sets the search terms before showing the
    ''' form and reads the chosen item's values after it closes.
    ''' </summary>
    Public ItemSearchName As String = ""
    Public ItemSearchNo As String = ""
    Public WareSearchNo As String = ""
    Public ItemTax As String = ""
    Public BacthSearchNo As String = ""
    Private Sub FrmSearchItemsAll_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Runs before any grid is filled, so the unit price columns already carry their number
        ' format when rows arrive.
        GetSetting()
        FillGridSearchGroup()
        FillGridSearch("I")
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
    End Sub
    Public Sub GetSetting()
        Try
            Dim ConnectionSetting As New SqlConnection
            ConnectionSetting.ConnectionString = SqlConstring

            Dim SQLCom9 As New SqlCommand
            SQLCom9.Connection = ConnectionSetting
            ConnectionSetting.Open()
            SQLCom9.CommandText = "SELECT PriceDeci,QtyDeci FROM  SettingSystem"
            Dim SDR9 As SqlDataReader = SQLCom9.ExecuteReader()
            If SDR9.Read Then
                Price3 = SDR9("PriceDeci")
                ' The decimal count is the text length minus two, so a stored setting of 0.000
                ' (length 5) gives 3 and the columns use format N3.
                Price3D = Val(Len(Price3)) - 2
            End If
            SQLCom9.Dispose()
            SDR9.Close()
            ConnectionSetting.Close()

            DataGridViewUnit.Columns.Item("UnitPriceCostOpen").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns.Item("UnitPriceCost").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns.Item("UnitWholePrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns.Item("UnitMinSalesPrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns.Item("UnitPriceAverage").DefaultCellStyle.Format = "N" & Price3D

            DataGridViewUnit.Columns.Item("UnitSalesPrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns.Item("UnitSalesPriceTax").DefaultCellStyle.Format = "N" & Price3D
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the terms that FillGridSearch("I") reads, so it must be called before the form loads.
    ''' </summary>
    Function GETITEMSNO(ByVal ItemNa As String, ByVal ItemNo As String)
        ItemSearchName = ItemNa
        ItemSearchNo = ItemNo
    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            GetDataSelected()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridViewUnit_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridViewUnit.CellFormatting
        Try
            Dim P As New ClsPermissions()

            ' Without the product-cost permission, the three cost columns are masked at display
            ' time only; the bound data keeps the real values.
            If Not P.HasPermission(PermissionString, ePermissions.EditDeleteProductCost) Then
                If DataGridViewUnit.Columns(e.ColumnIndex).Name.Equals("UnitPriceAverage") Or
                    DataGridViewUnit.Columns(e.ColumnIndex).Name.Equals("UnitPriceCost") Or
                    DataGridViewUnit.Columns(e.ColumnIndex).Name.Equals("UnitPriceCostOpen") Then
                    If e.Value IsNot Nothing Then
                        ' Keeps the length of the text, so a cost of 12.50 shows as five
                        ' asterisks.
                        e.Value = New String("*"c, e.Value.ToString.Length)
                    End If
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridViewUnit_RowsAdded(sender As System.Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridViewUnit.RowsAdded
        Try
            Dim id As Integer = 1
            ' Renumbers every row from 1 on each add, skipping the grid's blank new-row
            ' placeholder, so Sr1 stays 1..n after a reload.
            For Each row As DataGridViewRow In DataGridViewUnit.Rows
                If Not row.IsNewRow Then
                    row.Cells("Sr1").Value = id
                    id = id + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillGridSearchUnit(ByVal Qty As String)
        Try
            Dim lan1 As String = ""
            If currentLanguage = "ar-Sa" Then
                lan1 = "MName"
            ElseIf currentLanguage = "en-Us" Then
                lan1 = "MNameEng"
            End If
            ' QtyAv is the item's available quantity divided by the unit's size and rounded, so 24
            ' available with a 12-piece unit gives 2. UnitSalesPriceTax adds AmountVan as a
            ' percent, so a price of 100 with 15 gives 115.00. Units are listed smallest first.
            AdU = New SqlDataAdapter("SELECT " & lan1 & " as  MName,Qty,Round(" & Qty & "/Qty,0) as QtyAv,UnitPriceCostOpen,UnitPriceAverage,UnitPriceCost," & _
                "UnitWholePrice,UnitMinSalesPrice,UnitSalesPrice,Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2) as UnitSalesPriceTax " & _
                " FROM    ViewUnits   where  ItemID =@ItemID and BranchID=@BranchID order by Qty ", SqlConstring)
            ' Takes the item from the item grid's current row, so it fails and is skipped by the
            ' Catch when no row is current.
            AdU.SelectCommand.Parameters.AddWithValue("@ItemID", Convert.ToString(DGVINVOICE.CurrentRow.Cells("ItemID").Value))
            AdU.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmdU = New SqlCommandBuilder(AdU)
            ' Clearing first stops the previous item's units from piling up with the new ones.
            TbU.Clear()
            AdU.Fill(TbU, "T")
            DataGridViewUnit.DataSource = (TbU.Tables("T"))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillGridSearchGroup()
        Try
            Dim lan1 As String = ""
            If currentLanguage = "ar-Sa" Then
                lan1 = "MName"
            ElseIf currentLanguage = "en-Us" Then
                lan1 = "MNameEng"
            End If
            ' Lists group rows, those with MFrmValue 2; MDCode is what a group click passes on to
            ' FillGridSearch.
            AdG = New SqlDataAdapter("SELECT  MDCode," & lan1 & " as GroupName   FROM    MainData   where  MFrmValue=2 ", SqlConstring)
            cmdG = New SqlCommandBuilder(AdG)
            TbG.Clear()
            AdG.Fill(TbG, "G")
            DataGridViewGroup.DataSource = (TbG.Tables("G"))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillGridSearch(ByVal T As String)
        Try
            Dim Str, lan As String
            Dim Str1, lan1 As String
            Str = ""
            lan = ""
            lan1 = ""
            If T = "I" Then
                ' A search by item number wins; the name is only used when no number was given,
                ' and it matches either the local or the English name.
                If ItemSearchNo <> "" Then
                    Str = Str & "  And ItemID Like N'%' + @ItemNo + N'%'"
                Else
                    If ItemSearchName <> "" Then
                        Str = Str & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
                    End If
                End If
            ElseIf T = "G" Then
                ' The text returned here is put straight inside IN(...), so it must be a
                ' comma-separated list of group codes for the selected group.
                Str1 = Clsmain.LoadTreeGroup(DataGridViewGroup.SelectedRows(0).Cells("MDCode").Value.ToString, "", 2)
                Str = Str & " And MDCodeGroup  in (" & Str1 & ") "
            End If
            ' A warehouse ID of "0" means no warehouse filter.
            If WarehousePosID <> "0" Then
                Str = Str & "  And WareHouseID =@WareHouseID"
            End If
            If currentLanguage = "ar-Sa" Then
                lan = "ItemName"
                lan1 = "WarehouseName"
            ElseIf currentLanguage = "en-Us" Then
                lan = "ItemNameEng"
                lan1 = "WarehouseNameEng"
            End If
            ' The shown ItemName gets " # " and the batch number added when the item has a batch,
            ' while ItemName1 keeps the plain name that is passed back to the caller.
            Ad = New SqlDataAdapter("SELECT  ROW_NUMBER() OVER(ORDER BY ItemID) as Sr,ItemID,Case When  BatchNo ='' then " & lan & "  else " & lan & " +' # '+ BatchNo end  as ItemName," & _
                " Units, " & lan1 & " as WarehouseName,WareHouseID,QuantityAv,BatchNo,AmountVan , " & lan & " as ItemName1,Location FROM    ViewItems " & _
                "  where  BranchID=@BranchID and  StatsItems=0 " & Str & " ORDER BY ItemID ", SqlConstring)
            ' All four parameters are always added, even when the built filter does not use some
            ' of them.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemNo", ItemSearchNo)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", ItemSearchName)
            Ad.SelectCommand.Parameters.AddWithValue("@WareHouseID", WarehousePosID)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "T")
            DGVINVOICE.DataSource = (Tb.Tables("T"))
        Catch ex As Exception
        End Try
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Clears the search fields before closing so the caller sees that nothing was picked.
        If keyData = Keys.Escape Then
            ItemSearchNo = ""
            ItemSearchName = ""
            Me.Close()
        End If
        ' F6 acts only while the OK button is enabled. The function returns its default False, so
        ' every key still goes on to normal handling.
        If keyData = Keys.F6 Then
            If BtnOk.Enabled = True Then
                GetDataSelected()
                Me.Close()
            End If
        End If

    End Function
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub FrmSearchItemsAll_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub DGVINVOICE_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DGVINVOICE.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Stops the grid from moving down a row on Enter, so KeyUp picks the row that was
            ' highlighted.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub DGVINVOICE_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGVINVOICE.KeyUp
        If e.KeyData = Keys.Escape Then
            ItemSearchNo = ""
            ItemSearchName = ""
            Me.Close()
        End If
        If e.KeyData = Keys.Enter Then
            GetDataSelected()
            Me.Close()
        End If
    End Sub
    Private Sub GetDataSelected()
        ' Reads only the first selected row. If nothing is selected, only the number and name are
        ' cleared; the warehouse, tax and batch fields keep their old values.
        If DGVINVOICE.Rows.Count > 0 And DGVINVOICE.SelectedRows.Count > 0 Then
            ItemSearchNo = DGVINVOICE.SelectedRows(0).Cells("ItemID").Value.ToString
            ItemSearchName = DGVINVOICE.SelectedRows(0).Cells("ItemName1").Value.ToString
            WareSearchNo = DGVINVOICE.SelectedRows(0).Cells("WareHouseID").Value.ToString
            ' Val turns the tax cell into a number, so a blank cell gives 0.
            ItemTax = Val(DGVINVOICE.SelectedRows(0).Cells("AmountVan").Value.ToString)
            BacthSearchNo = DGVINVOICE.SelectedRows(0).Cells("BatchNo").Value.ToString

        Else
            ItemSearchNo = ""
            ItemSearchName = ""
        End If
    End Sub
    Private Sub DGVINVOICE_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        ' Runs on every row repaint and reloads the unit grid for the selected row, using its
        ' available quantity for QtyAv.
        If DGVINVOICE.SelectedRows.Count > 0 Then
            FillGridSearchUnit(DGVINVOICE.SelectedRows(0).Cells("QuantityAv").Value.ToString)
        End If
    End Sub

    Private Sub DataGridViewUnit_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewUnit.CellContentClick

    End Sub

    Private Sub DataGridViewGroup_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewGroup.CellClick
        ' Clicking any cell of the group grid refilters the items by the selected group and
        ' ignores the typed search terms.
        FillGridSearch("G")
    End Sub

    Private Sub DataGridViewGroup_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewGroup.CellContentClick

    End Sub
    Private Sub BtnOk_Click(sender As System.Object, e As System.EventArgs) Handles BtnOk.Click
        GetDataSelected()
        Me.Close()
    End Sub
    Private Sub BtnUndo_Click(sender As System.Object, e As System.EventArgs) Handles BtnUndo.Click
        ' Same result as Escape: the cleared fields tell the caller that the search was cancelled.
        ItemSearchNo = ""
        ItemSearchName = ""
        Me.Close()
    End Sub

End Class
