' Copies item unit definitions, prices and zero-quantity stock rows from one branch to another
' branch and warehouse, or updates the target branch's existing unit prices from the source
' branch's values. The user filters items by code range, name and group. FillGridSearch then fills
' the item list and calls FillGridUnit, which applies the same filters to the source branch's
' units. The unit grid DataGridViewU is the data that every write path loops over. The item grid
' DGVINVOICE is only checked for being non-empty before a run, so the filters must be applied
' before running.
Imports System.Data.SqlClient
Public Class FrmCopyItems
    ''' <summary>
    ''' Shared helper object used for combo filling, messages, group expansion and transfer logging.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the item list in table "C". It is cleared and refilled on every search, so the grid
    ''' bound to it always shows only the latest result.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Source-branch unit rows bound to DataGridViewU; every insert and update loop reads its cells
    ''' by column alias.
    ''' </summary>
    Dim Tb1 As New DataTable
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
    Private CostHide As Boolean = True
    ''' <summary>
    ''' Fills both branch combos with the name column for the current language. It then runs both
    ''' selection handlers so the warehouse combos match the first branch, and the From handler also
    ''' runs an initial search.
    ''' </summary>
    Private Sub FrmCopyItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 0, CmbBranchFrom)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 0, CmbBranchTo)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 0, CmbBranchFrom)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 0, CmbBranchTo)
        End If
        CmbBranchFrom_SelectionChangeCommitted(sender, e)
        CmbBranchTo_SelectionChangeCommitted(sender, e)
        FillComboBoxes()
    End Sub
    ''' <summary>
    ''' Sets up autocomplete on the item code and name boxes and loads the group combo. Selecting
    ''' value 0 leaves the group filter off in the search methods.
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim dt As New DataSet
        Dim strSQLS = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, dt, strSQLS, "1")
        CmbGroups.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Maps F7 to show, F5 to run and Escape to close. Each key acts only while its button is
    ''' enabled, so keyboard shortcuts obey the same state as the buttons.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If (keyData = Keys.F7) Then
            If Me.BtnShow.Enabled = True Then
                FillGridSearch()
            End If
        ElseIf (keyData = Keys.F5) Then
            If Me.BtnRun.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If
        ElseIf (keyData = Keys.Escape) Then
            If Me.BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If
    End Function
    ''' <summary>
    ''' Builds an optional WHERE suffix from the filter controls, loads the matching items, then
    ''' reloads the unit grid with the same filters.
    ''' </summary>
    Private Sub FillGridSearch()
        Try
            Dim Str As String = ""
            ' With both codes set, a BETWEEN range is used. With only one set, an exact match on
            ' that code is used. For example, From "100" and To empty gives "And ItemID =
            ' @ItemFrom".
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Str = Str & " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Str = Str & " And ItemID = @ItemFrom"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Str = Str & " And ItemID = @ItemTo"
            End If
            ' The name text is wrapped in % signs below, so "pen" matches any Arabic or English
            ' name containing "pen".
            If CmbItemName.Text.Trim <> "" Then
                Str = Str & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            ' Group "0" means no group filter. Otherwise LoadTreeGroup returns a string that is
            ' placed directly inside IN (...), so it must be a valid SQL value list.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim DtStr As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Str = Str & " And MDCodeGroup  in (" & DtStr & ") "
            End If
            Dim ColunmG As String = ""
            If currentLanguage = "ar-Sa" Then
                ColunmG = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ColunmG = "ItemNameEng"
            End If
            ' ROW_NUMBER gives the Sr column a 1-based serial in ID order, independent of the
            ' filters. All three parameters are always added even when Str does not reference
            ' them.
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ID) as Sr,ItemID," & ColunmG & " as ItemName FROM Items where  ItemID <>'' " & Str & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "C")
            DGVINVOICE.DataSource = Tb.Tables("C")
            ' Runs after the item list so both grids reflect the same filter state.
            FillGridUnit()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub

    Private Sub BtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRun.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Validation must pass first. The update mode only changes rows that already exist in the
    ''' target branch. The other mode inserts unit rows and then stock rows, and the success message
    ''' comes from the stock step.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = False Then
        ElseIf RbUnitCopyItems.Checked = True Then
            UPDATEPRICEITEMBRANCH()
        Else
            InsertUnitDefualet()
            InsertWareDefualet()
        End If
    End Sub
    ''' <summary>
    ''' Returns True unless the target branch or warehouse is blank or the item grid is empty. Each
    ''' failure shows a message and focuses the missing control where there is one.
    ''' </summary>
    Function Validations() As Boolean
        Try
            Validations = True
            If CmbBranchTo.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameBraN"), Clsmain.GetMsg("HeaderRepN"))
                CmbBranchTo.Focus()
                Validations = False
                Exit Function
            End If
            If CmbWarehouseTo.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameWareN"), Clsmain.GetMsg("HeaderRepN"))
                CmbWarehouseTo.Focus()
                Validations = False
                Exit Function
            End If
            If DGVINVOICE.Rows.Count = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectCopyN"), Clsmain.GetMsg("HeaderRepN"))
                Validations = False
                Exit Function
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Uses the same filter logic as FillGridSearch against ViewIndexOfItems, limited to the source
    ''' branch.
    ''' </summary>
    Private Sub FillGridUnit()
        Try
            Dim Str As String = ""
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Str = Str & " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Str = Str & " And ItemID = @ItemFrom"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Str = Str & " And ItemID = @ItemTo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                Str = Str & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim DtStr As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Str = Str & " And MDCodeGroup  in (" & DtStr & ") "
            End If
            ' Columns are aliased to the UnitsItems column names, for example PriceCost as
            ' UnitPriceCost, so the copy and update methods can read cells by target names. ItemID
            ' becomes ItemID1 to avoid a clash with the item grid. Errors here are swallowed,
            ' which leaves the previous unit rows cleared.
            Ad1 = New SqlDataAdapter("Select ItemID as ItemID1 ,UnitID,Qty,UnitPriceCostOpen,PriceCost as UnitPriceCost,PriceAverage as UnitPriceAverage,PriceSales as UnitSalesPrice ,MinPrice as UnitMinSalesPrice,WholePrice as UnitWholePrice,UnitBarcode,UnitDefaut,BatchNo,ColorID,SizeID  from ViewIndexOfItems where  BranchID=@BranchID " & Str & " ", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchFrom.SelectedValue)
            Ad1.SelectCommand.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
            Ad1.SelectCommand.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
            Ad1.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            cmd1 = New SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
            DataGridViewU.DataSource = Tb1
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one zero-quantity Quantity row per unit-grid row into the chosen target warehouse
    ''' and branch. An item listed with several units therefore gets one insert per unit row.
    ''' </summary>
    Private Sub InsertWareDefualet()
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = Conn
        cmd.CommandType = CommandType.Text
        Dim X As Integer
        Try
            cmd.Parameters.Clear()
            For Each row As DataGridViewRow In DataGridViewU.Rows
                If Not row.IsNewRow Then
                    ' Each row has its own Try, so a failed insert, such as a row that already
                    ' exists, is skipped silently. The loop continues and that row is not logged,
                    ' because the log call follows the insert inside the same Try.
                    Try
                        cmd.Parameters.Clear()
                        ' When batch copying is on, batch, color and size come from the source
                        ' row. Otherwise they are stored as '', 0 and 0.
                        If ChAddBacthNo.Checked = True Then
                            cmd.CommandText = "Insert into [Quantity]  ([WareHouseID] ,[ItemID],[BranchID],[QuantityAv],[QuantityIn],[Note],[ExpireDate],[RequestQuantity],[RequestPoint],[ExpireDayNo],[BatchNo],[ColorID],[SizeID]) VALUES (@WareHouseID,@ItemID,@BranchID,0,0,'','',0,0,0,@BatchNo,@ColorID,@SizeID) "
                            cmd.Parameters.AddWithValue("@BatchNo", row.Cells("BatchNo").Value.ToString)
                            cmd.Parameters.AddWithValue("@ColorID", row.Cells("ColorID").Value.ToString)
                            cmd.Parameters.AddWithValue("@SizeID", row.Cells("SizeID").Value.ToString)
                        Else
                            cmd.CommandText = "Insert into [Quantity]  ([WareHouseID] ,[ItemID],[BranchID],[QuantityAv],[QuantityIn],[Note],[ExpireDate],[RequestQuantity],[RequestPoint],[ExpireDayNo],[BatchNo],[ColorID],[SizeID]) VALUES (@WareHouseID,@ItemID,@BranchID,0,0,'','',0,0,0,'',0,0) "
                        End If
                        cmd.Parameters.AddWithValue("@WareHouseID", CmbWarehouseTo.SelectedValue)
                        cmd.Parameters.AddWithValue("@ItemID", row.Cells("ItemID1").Value.ToString)
                        cmd.Parameters.AddWithValue("@BranchID", CmbBranchTo.SelectedValue)
                        X = cmd.ExecuteNonQuery
                        Clsmain.SaveAllTransfer("نسخ صنف", 5, 1, row.Cells("ItemID1").Value.ToString, CmbBranchTo.SelectedValue)
                    Catch ex As Exception
                    End Try
                End If
            Next
            ' Shown once after the loop whether or not individual rows failed. In insert mode it
            ' is the only completion message.
            MessageBox.Show(Clsmain.GetMsg("FininshCopyN"), Clsmain.GetMsg("HeaderRepN"))
            cmd.Dispose()
        Catch ex As Exception
        End Try
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Inserts a UnitsItems row for each unit-grid row under the target branch, keeping item, unit,
    ''' quantity, barcode and default flag.
    ''' </summary>
    Private Sub InsertUnitDefualet()
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim dc As New SqlCommand
        dc.Connection = Conn
        dc.CommandType = CommandType.Text
        Dim X As Integer
        Try
            For Each row As DataGridViewRow In DataGridViewU.Rows
                If Not row.IsNewRow Then
                    ' Failures are swallowed per row with no message, and the caller continues to
                    ' the stock insert regardless.
                    Try
                        dc.Parameters.Clear()
                        ' With the price option on, prices are copied. Val turns each cell into a
                        ' number embedded in the SQL text, for example "12.5" becomes 12.5 and an
                        ' empty cell becomes 0. Without the option, all six price columns are
                        ' written as 0 but Qty is still copied.
                        If RbUnitPrice.Checked Then
                            dc.CommandText = "Insert into [UnitsItems]  ([ItemID] ,[UnitID],[Qty],[UnitSalesPrice],[UnitMinSalesPrice],[UnitWholePrice],[UnitBarcode],[UnitPriceCost],[UnitPriceAverage],[UnitPriceCostOpen],[BranchID],[UnitDefaut]) VALUES (@ItemID,@UnitID," & Val(row.Cells("Qty").Value.ToString) & "," & Val(row.Cells("UnitSalesPrice").Value.ToString) & "," & Val(row.Cells("UnitMinSalesPrice").Value.ToString) & "," & Val(row.Cells("UnitWholePrice").Value.ToString) & ",@UnitBarcode," & Val(row.Cells("UnitPriceCost").Value.ToString) & "," & Val(row.Cells("UnitPriceAverage").Value.ToString) & "," & Val(row.Cells("UnitPriceCostOpen").Value.ToString) & ",@BranchID,@UnitDefaut) "
                        Else
                            dc.CommandText = "Insert into [UnitsItems]  ([ItemID] ,[UnitID],[Qty],[UnitSalesPrice],[UnitMinSalesPrice],[UnitWholePrice],[UnitBarcode],[UnitPriceCost],[UnitPriceAverage],[UnitPriceCostOpen],[BranchID],[UnitDefaut]) VALUES (@ItemID,@UnitID," & Val(row.Cells("Qty").Value.ToString) & ",0,0,0,@UnitBarcode,0,0,0,@BranchID,@UnitDefaut) "
                        End If
                        dc.Parameters.AddWithValue("@ItemID", row.Cells("ItemID1").Value.ToString)
                        dc.Parameters.AddWithValue("@UnitID", row.Cells("UnitID").Value.ToString)
                        dc.Parameters.AddWithValue("@UnitBarcode", row.Cells("UnitBarcode").Value.ToString)
                        dc.Parameters.AddWithValue("@BranchID", CmbBranchTo.SelectedValue)
                        dc.Parameters.AddWithValue("@UnitDefaut", row.Cells("UnitDefaut").Value.ToString)
                        X = dc.ExecuteNonQuery
                    Catch ex As Exception
                    End Try
                End If
            Next
        Catch ex As Exception
        End Try
        dc.Dispose()
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Overwrites prices on existing target-branch unit rows matched by item, unit and branch.
    ''' Source rows with no match in the target change nothing.
    ''' </summary>
    Private Sub UPDATEPRICEITEMBRANCH()
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        ' A freshly created connection is closed, so this always opens it.
        If Conn.State = ConnectionState.Closed Then
            Conn.Open()
        End If
        Dim dc As New SqlCommand
        dc.Connection = Conn
        dc.CommandType = CommandType.Text
        Try
            ' There is no per-row Try or transaction here. The first failing row ends the loop
            ' with an error message, and the rows before it stay updated.
            For Each row As DataGridViewRow In DataGridViewU.Rows
                If Not row.IsNewRow Then
                    dc.Parameters.Clear()
                    ' Cost, average, opening cost, barcode and default flag are always updated.
                    ' Sales, minimum and wholesale prices are updated only when ChUpdatePriceSales
                    ' is checked.
                    If ChUpdatePriceSales.Checked = True Then
                        dc.CommandText = "Update  UnitsItems set [UnitPriceCost]=" & Val(row.Cells("UnitPriceCost").Value.ToString) & " ,[UnitPriceAverage]=" & Val(row.Cells("UnitPriceAverage").Value.ToString) & " ,[UnitSalesPrice]=" & Val(row.Cells("UnitSalesPrice").Value.ToString) & " ,[UnitMinSalesPrice]=" & Val(row.Cells("UnitMinSalesPrice").Value.ToString) & ",[UnitWholePrice]=" & Val(row.Cells("UnitWholePrice").Value.ToString) & ",[UnitPriceCostOpen]=" & Val(row.Cells("UnitPriceCostOpen").Value.ToString) & ",[UnitBarcode]=@UnitBarcode,[UnitDefaut]=@UnitDefaut  where ItemID= @ItemID and UnitID= @UnitID and BranchID=@BranchID"
                    Else
                        dc.CommandText = "Update  UnitsItems set [UnitPriceCost]=" & Val(row.Cells("UnitPriceCost").Value.ToString) & " ,[UnitPriceAverage]=" & Val(row.Cells("UnitPriceAverage").Value.ToString) & " ,[UnitPriceCostOpen]=" & Val(row.Cells("UnitPriceCostOpen").Value.ToString) & ",[UnitBarcode]=@UnitBarcode,[UnitDefaut]=@UnitDefaut  where ItemID= @ItemID and UnitID= @UnitID and BranchID=@BranchID"
                    End If
                    dc.Parameters.AddWithValue("@UnitBarcode", row.Cells("UnitBarcode").Value.ToString)
                    dc.Parameters.AddWithValue("@UnitDefaut", row.Cells("UnitDefaut").Value.ToString)
                    dc.Parameters.AddWithValue("@ItemID", row.Cells("ItemID1").Value.ToString)
                    dc.Parameters.AddWithValue("@UnitID", row.Cells("UnitID").Value.ToString)
                    dc.Parameters.AddWithValue("@BranchID", CmbBranchTo.SelectedValue)
                    dc.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("تعديل أسعار الاصناف", 14, 1, row.Cells("ItemID1").Value.ToString, CmbBranchTo.SelectedValue)
                End If
            Next
            MessageBox.Show(Clsmain.GetMsg("FininshCopyN"), Clsmain.GetMsg("HeaderRepN"))
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        dc.Dispose()
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Reloads the target warehouse list for the selected target branch. Validation needs a target
    ''' warehouse, so this must run after the branch changes.
    ''' </summary>
    Private Sub CmbBranchTo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchTo.SelectionChangeCommitted
        Try
            If currentLanguage = "ar-Sa" Then
                Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", CmbBranchTo.SelectedValue, CmbWarehouseTo)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", CmbBranchTo.SelectedValue, CmbWarehouseTo)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the source warehouses and re-runs the search, because the unit grid is filtered by
    ''' the source branch.
    ''' </summary>
    Private Sub CmbBranchFrom_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchFrom.SelectionChangeCommitted
        Try
            If currentLanguage = "ar-Sa" Then
                Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", CmbBranchFrom.SelectedValue, CmbWarehouseFrom)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", CmbBranchFrom.SelectedValue, CmbWarehouseFrom)
            End If
            FillGridSearch()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Refreshes both grids when the source warehouse changes.
    ''' </summary>
    Private Sub CmbWarehouseFrom_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehouseFrom.SelectionChangeCommitted
        FillGridSearch()
    End Sub

    ''' <summary>
    ''' The sales-price option only applies in update mode. It is disabled and cleared when leaving
    ''' that mode, so returning to update mode starts with it off.
    ''' </summary>
    Private Sub RbUnitCopyItems_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbUnitCopyItems.CheckedChanged
        If RbUnitCopyItems.Checked = True Then
            ChUpdatePriceSales.Enabled = True
        Else
            ChUpdatePriceSales.Enabled = False
            ChUpdatePriceSales.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same action as F7.
    ''' </summary>
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
End Class
