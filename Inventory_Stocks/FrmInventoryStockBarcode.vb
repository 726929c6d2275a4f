' Runs a stock-count entry screen where items are keyed or scanned into a grid, and each entry is
' written at once to the PagesNo table under the inventory number in TxtInvoiceNo and the current
' branch. A code typed into CmbItemNo is tried as an item ID, then as a unit barcode, then as a
' batch number, and the unit, batch, unit size and cost price controls are filled from the item it
' finds. BtnAddItems validates the entry and does one of two things: it inserts a new row, or,
' when the same item, unit, warehouse and batch is already in the grid, it replaces or adds to
' that row's quantity and updates the stored row. The grid is bound to the shared DataTable TbD,
' which FillGridAdju reloads after Shown, after warehouse changes and after failed writes, while
' DeleteROW and BarCode carry state between the click, leave and add handlers. The grid can also
' be exported to a text file of item and quantity pairs.
Imports System.Data.SqlClient
Imports System.IO
Public Class FrmInventoryStockBarcode

    ''' <summary>
    ''' Helper object behind the lookup, combo-filling, key and message calls used throughout the
    ''' form.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Adapter from the latest FillGridAdju call; it is rebuilt on each reload.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' The single DataTable bound to DGVINVOICE; it is cleared and refilled rather than replaced,
    ''' and new entries are added to it as DataRows, so the grid stays bound to one object.
    ''' </summary>
    Dim TbD As New DataTable
    Dim cmd2 As SqlCommandBuilder
    ''' <summary>
    ''' Holds the BarcodeStock setting read on load; only the exact string "True" turns on scan
    ''' mode, where a resolved code gets quantity 1 and is added at once, and a repeat code adds to
    ''' its existing row without asking.
    ''' </summary>
    Dim BarCode As String = "False"
    ''' <summary>
    ''' Row index, as text, of the last grid click, or "" when there is none; while it is set,
    ''' adding an item that already exists replaces the matched row's quantity instead of adding to
    ''' it. It is reset after each add or delete.
    ''' </summary>
    Dim DeleteROW As String = ""
#Region "Fill Form"
    Private Sub FrmInventoryStockBarcode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo
        ' The language picks which name column fills the unit and warehouse lists; a language
        ' other than these two leaves both lists unfilled.
        If (currentLanguage = "ar-Sa") Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "BranchID", BranchID, CmbWarehoseName)
        ElseIf (currentLanguage = "en-Us") Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "BranchID", BranchID, CmbWarehoseName)
            ' The English layout is the mirror image of the designed one, so controls are
            ' reflected inside their panels.
            flipflop()
        End If
        BarCode = Clsmain.GetEnter2("SettingSystem", "BarcodeStock")
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)

        ' A warehouse fixed for this workstation ("0" means none) is selected and locked;
        ' selecting it raises SelectedValueChanged, which TxtInvoiceNo_Leave also handles.
        If WarehousePosID <> "0" Then

            CmbWarehoseName.SelectedValue = WarehousePosID
            CmbWarehoseName.Enabled = False
        End If

        ' The inventory number starts as the current four-digit year; the date is formatted and
        ' converted back only to take its Year.
        Dim sNDate As Date = Format(Now, "yyyy/MM/dd")
        TxtInvoiceNo.Text = sNDate.Year
        ClearText()
    End Sub
    ''' <summary>
    ''' Mirrors the x position of each control inside each Panel placed directly on the form: new
    ''' Left = panel width − (Left + Width), so in a panel 800 wide, a control at Left 50 and 100
    ''' wide moves to Left 650. Controls nested deeper, or outside panels, are not moved.
    ''' </summary>
    Sub flipflop()
        For Each Ctrl As Control In Me.Controls
            If TypeOf (Ctrl) Is Panel Then
                For Each Ctrl3 As Control In Ctrl.Controls
                    Dim Ctrl4 As Control = Ctrl3
                    Ctrl4.Location = New System.Drawing.Point(Val(Ctrl.Width - (Ctrl3.Left + Ctrl3.Width)), Ctrl3.Top)
                    Ctrl4.RightToLeft = Windows.Forms.RightToLeft.No
                    Ctrl4 = Nothing
                Next
            End If
        Next
        DGVINVOICE.RightToLeft = Windows.Forms.RightToLeft.No
    End Sub
    ''' <summary>
    ''' Reloads TbD with the PagesNo rows stored under the current inventory number and branch, from
    ''' all warehouses, then resyncs the unit column and the totals.
    ''' </summary>
    Private Sub FillGridAdju()
        Try
            ' CHEK is the item-name column spliced into the subquery; if the language is neither
            ' value it stays empty, the query fails, and the Catch leaves the grid as it was.
            Dim CHEK As String = ""
            If (currentLanguage = "ar-Sa") Then
                CHEK = "ItemName"
            ElseIf (currentLanguage = "en-Us") Then
                CHEK = "ItemNameEng"
            End If

            ' The aliases (InvoiceCode, CmbItemNameD, UnitID, Quantity) match the grid's column
            ' names, and InvoiceCode carries PageNoID, the key DeleteRecord later deletes by.
            Ad = New SqlDataAdapter("Select DateGr,PageNoID as InvoiceCode,ItemID,(select " & CHEK & " from items where items.ItemID=PagesNo.ItemID)  as CmbItemNameD ,MDCode as UnitID,WarehouseID,BatchNo,InventoryQuantity as Quantity,QuantityFull,CostPrice from PagesNo where InventoryID =@InventoryID and BranchID=@BranchID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@InventoryID", Me.TxtInvoiceNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing before Fill keeps the bound table but drops the rows of the previous
            ' inventory number.
            TbD.Clear()
            Ad.Fill(TbD)
            DGVINVOICE.DataSource = TbD
            ' FillData has to run after the fill because the CmbUnitD cells are set from UnitID in
            ' code, not by the query.
            FillData()
            SUMTotal()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shared by quantity and cost; it lets through digits, '.' and Backspace. More than one '.'
    ''' can be typed, and Val later reads only up to the second one, so "1.2.3" becomes 1.2.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPriceCost.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            'allowing  only numaric
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            'allowing only decimal points
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' The clicked row index is recorded before either branch runs; a header click stores
            ' "-1".
            DeleteROW = ""
            DeleteROW = e.RowIndex.ToString
            ' The Delete column asks first, with No as the default button (Button2).
            If e.ColumnIndex = Me.DGVINVOICE.Columns.Item("Delete").Index AndAlso e.RowIndex >= 0 Then
                Dim MyString As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                If MyString = vbYes Then

                    ' The stored row is removed by its PageNoID and the current inventory number,
                    ' and DeleteRecord also drops the grid row at DeleteROW.
                    DeleteRecord(Me.DGVINVOICE.CurrentRow.Cells("InvoiceCode").Value.ToString)
                    FillData()
                    DeleteROW = ""
                    ClearText()
                    CmbItemNo.Focus()
                    SUMTotal()
                End If
            Else

                ' Any other cell loads its row back into the entry controls for editing.
                Me.CmbItemNo.Text = Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString

                If (currentLanguage = "ar-Sa") Then
                    Me.CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                ElseIf (currentLanguage = "en-Us") Then
                    Me.CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                End If
                ' UnitID passes through Val and CInt, so a cell holding "3" selects the unit whose
                ' value is the integer 3.
                Me.CmbUnitName.SelectedValue = CInt(Val(Me.DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                ' Sets the unit size and default cost for this unit; it must run before the cost
                ' line below, which then overwrites the default with the row's stored price.
                CmbUnitName_SelectionChangeCommitted(sender, e)
                ' The batch list is filled for the item, branch and selected warehouse before the
                ' row's batch can be selected in it.
                Clsmain.GetBatchNo(Me.CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, Me.CmbBatchNo)
                Me.CmbBatchNo.SelectedValue = Me.DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                Me.TxtQty.Text = Me.DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                Me.TxtPriceCost.Text = Math.Round(Val(Me.DGVINVOICE.CurrentRow.Cells("CostPrice").Value.ToString), 3)
                Me.TxtQty.Focus()

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes one PagesNo row matched by ID and by the inventory number in TxtInvoiceNo; the
    ''' affected-row count is not used. The connection is opened before the Try, so a failure to
    ''' open goes to the caller's handler.
    ''' </summary>
    Private Sub DeleteRecord(ByVal ID As String)
        Dim sqlconn As New SqlConnection()
        sqlconn.ConnectionString = SqlConstring
        sqlconn.Open()

        Dim cmd As New SqlCommand()
        cmd.Connection = sqlconn
        cmd.CommandType = CommandType.Text
        Try

            cmd.Parameters.Clear()
            cmd.CommandText = "Delete from PagesNo where PageNoID=@PageNoID and InventoryID=@InventoryID"
            cmd.Parameters.AddWithValue("@PageNoID", ID)
            cmd.Parameters.AddWithValue("@InventoryID", Me.TxtInvoiceNo.Text)
            Dim Reslt As Integer = cmd.ExecuteNonQuery
            ' DeleteROW is text converted to a row index; an empty or out-of-range value throws
            ' here and is swallowed, so the database row is gone but the grid row stays until the
            ' next reload.
            Me.DGVINVOICE.Rows.RemoveAt(DeleteROW)

        Catch ex As Exception
        End Try
        cmd.Dispose()
        sqlconn.Close()

    End Sub
    ''' <summary>
    ''' Handling this event stops the grid's default error dialog, so bad cell values are passed
    ''' over silently.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form from any control; nothing is returned, so the result is False and
    ''' keys still go on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Clears only TextBoxes and ComboBoxes placed directly on the form; those inside panels are
    ''' not reached.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each textbox As Control In Me.Controls
            If TypeOf textbox Is TextBox Or TypeOf textbox Is ComboBox Then
                textbox.Text = ""
            End If
        Next
    End Sub
    ''' <summary>
    ''' T selects the write: "S" inserts, "U" updates, and any other value writes nothing. A
    ''' non-numeric inventory number stops both with a message.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD(ByVal T As String)

        If IsNumeric(TxtInvoiceNo.Text) = False Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            If T = "S" Then
                SaveRecord()
            ElseIf T = "U" Then
                UpdateRecord()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts one PagesNo row built from the entry controls for the current inventory number,
    ''' branch and warehouse.
    ''' </summary>
    Public Sub SaveRecord()

        Dim sqlconn As New SqlConnection()
        sqlconn.ConnectionString = SqlConstring
        If sqlconn.State = ConnectionState.Closed Then
            sqlconn.Open()
        End If
        Dim cmd As New SqlCommand()
        cmd.Connection = sqlconn
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "INSERT INTO PagesNo (PageNoID,BranchID,ItemID,MDCode,WareHouseID ,InventoryQuantity,InventoryID,CostPrice,QuantityFull,DateGr,BatchNo) VALUES (@PageNoID,@BranchID,@ItemID,@MDCode,@WareHouseID ,@InventoryQuantity,@InventoryID,@CostPrice,@QuantityFull,@DateGr,@BatchNo)"
            ' Parameters are filled by index, so each Add must stay in the same position as its
            ' Value line.
            cmd.Parameters.Add("@PageNoID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The key comes from MaxRecord2, the same call BtnAddItems uses for the grid row's
            ' InvoiceCode; the grid and database keys agree only when both calls return the same
            ' value.
            cmd.Parameters(0).Value = Clsmain.MaxRecord2("PagesNo", "PageNoID")

            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(1).Value = BranchID

            cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(2).Value = Me.CmbItemNo.Text
            cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(3).Value = Me.CmbUnitName.SelectedValue
            cmd.Parameters.Add("@WareHouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(4).Value = Me.CmbWarehoseName.SelectedValue
            cmd.Parameters.Add("@InventoryQuantity", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters(5).Value = Val(Me.TxtQty.Text)
            cmd.Parameters.Add("@InventoryID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(6).Value = Me.TxtInvoiceNo.Text
            cmd.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Cost is kept to 3 decimals and unit size to 2, the same rounding BtnAddItems applies
            ' to the grid row, so the two match.
            cmd.Parameters(7).Value = Math.Round(Val(Me.TxtPriceCost.Text), 3)
            cmd.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters(8).Value = Math.Round(Val(Me.TxtQtyFill.Text), 2)
            cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The date is stored as the picker's display text, not as a date value.
            cmd.Parameters(9).Value = Me.DTInvoice.Text
            cmd.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(10).Value = Me.CmbBatchNo.SelectedValue

            If cmd.ExecuteNonQuery > 0 Then

            End If
        Catch ex As Exception
            ' After a failed insert the grid is reloaded from the database, which discards the row
            ' BtnAddItems had already added to TbD.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            FillGridAdju()
        End Try
        cmd.Dispose()
        sqlconn.Close()
    End Sub
    ''' <summary>
    ''' Sets only quantity and cost price on stored rows matching inventory number, branch, item,
    ''' unit, warehouse and batch, which is the grid key IsValis uses plus inventory and branch. The
    ''' quantity sent is TxtQty, which EditInvoice has already set to the row's new total.
    ''' </summary>
    Public Sub UpdateRecord()
        Dim sqlconn As New SqlConnection()
        sqlconn.ConnectionString = SqlConstring
        If sqlconn.State = ConnectionState.Closed Then
            sqlconn.Open()
        End If
        Dim cmd As New SqlCommand()
        cmd.Connection = sqlconn
        cmd.CommandType = CommandType.Text
        Try

            cmd.Parameters.Clear()
            cmd.CommandText = "Update PagesNo  Set InventoryQuantity=@InventoryQuantity,CostPrice=@CostPrice where InventoryID=@InventoryID and BranchID=@BranchID and ItemID=@ItemID and MDCode=@MDCode and WareHouseID=@WareHouseID and BatchNo=@BatchNo"
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = BranchID

            cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(1).Value = Me.CmbItemNo.Text
            cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(2).Value = Me.CmbUnitName.SelectedValue
            cmd.Parameters.Add("@WareHouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(3).Value = Me.CmbWarehoseName.SelectedValue
            cmd.Parameters.Add("@InventoryQuantity", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters(4).Value = Val(Me.TxtQty.Text)
            cmd.Parameters.Add("@InventoryID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(5).Value = Me.TxtInvoiceNo.Text
            cmd.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(6).Value = Math.Round(Val(Me.TxtPriceCost.Text), 3)
            cmd.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(7).Value = Me.CmbBatchNo.SelectedValue

            If cmd.ExecuteNonQuery > 0 Then

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            ' A failed update reloads the grid, so it shows the stored values rather than the
            ' edited ones.
            FillGridAdju()
        End Try
        cmd.Dispose()
        sqlconn.Close()
    End Sub

    ''' <summary>
    ''' Clears the item and the per-entry numbers; the warehouse, unit and batch selections are left
    ''' as they were.
    ''' </summary>
    Sub ClearText()
        TxtQty.Text = ""
        TxtQtyFill.Text = ""
        TxtPriceCost.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
    End Sub
    ''' <summary>
    ''' Copies UnitID into the CmbUnitD cell of each real row so the unit shows by name; the
    ''' placeholder new row is skipped.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                row.Cells("CmbUnitD").Value = row.Cells("UnitID").Value
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns, as text, the index of the first grid row whose item, unit, warehouse and batch
    ''' equal the four arguments, or "" when none matches or a comparison throws. BatchNo goes
    ''' through Convert.ToString, so a null batch cell compares as "".
    ''' </summary>
    Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If row.Cells("ItemID").Value = i And row.Cells("UnitID").Value = i1 And row.Cells("WareHouseID").Value = i2 And Convert.ToString(row.Cells("BatchNo").Value) = i3 Then
                    IsValis = row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
#End Region

#Region "Buttons and events"
    ''' <summary>
    ''' Checks run in order; the first failure shows its message, focuses the control to correct and
    ''' returns False, and True means all the checks passed.
    ''' </summary>
    Function ValidationsData() As Boolean
        ValidationsData = True
        ' The code must exist as an ItemID in Items.
        If (Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "") Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        ElseIf (Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemNo.Text) = "1") Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        ElseIf (Clsmain.GetEnter4("Items", "TypeItems", "ItemID", CmbItemNo.Text) = "1") Then
            MessageBox.Show(Clsmain.GetMsg("NotAddItemsGood"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        ElseIf Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            Return False
        ElseIf CmbWarehoseName.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            Return False
        ElseIf (Clsmain.GetCount7("Quantity", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "WareHouseID", CmbWarehoseName.SelectedValue) = 0) Then
            MessageBox.Show(Clsmain.GetMsg("ItemNotWarehouse"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            Return False
        End If
    End Function
    ''' <summary>
    ''' Applies the entry controls to grid row ROW, the index text from IsValis converted to
    ''' Integer. With a row clicked (DeleteROW set) the quantity is replaced; otherwise it is added,
    ''' so a row holding 5 plus a TxtQty of 3 becomes 8.
    ''' </summary>
    Function EditInvoice(ROW As Integer) 'تعديل
        Try


            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(Me.TxtQty.Text).ToString
            Else
                ' The cell holds a number from the float column, so adding the text from Val gives
                ' numeric addition, not joined text.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(Me.TxtQty.Text).ToString
            End If
            DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(Me.TxtQtyFill.Text).ToString
            DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Me.TxtPriceCost.Text), 3)
            DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = Me.CmbBatchNo.SelectedValue

            ' Writing the new total back into TxtQty is what UpdateRecord then stores, so the
            ' database gets the total rather than the amount just entered.
            TxtQty.Text = Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value)
            ' Makes the edited row current in the grid.
            DGVINVOICE.CurrentCell = DGVINVOICE(1, ROW)
        Catch ex As Exception
        End Try

    End Function
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        BtnAddItems()

    End Sub
    ''' <summary>
    ''' Adds the current entry: an empty item code only refocuses the box, and failed validation
    ''' stops before any change.
    ''' </summary>
    Sub BtnAddItems()
        If Me.CmbItemNo.Text.Trim = "" Then
            Me.CmbItemNo.Focus()
        Else
            Dim MyString As String
            Dim mye As Integer = 0

            Try
                If ValidationsData() = True Then
                    ' No matching row means a new line: it goes into TbD first and is then
                    ' inserted into PagesNo.
                    If IsValis(Me.CmbItemNo.Text, Me.CmbUnitName.SelectedValue, Me.CmbWarehoseName.SelectedValue, Me.CmbBatchNo.SelectedValue) = "" Then 'ضافه
                        Dim Rowx As DataRow
                        Rowx = TbD.NewRow
                        Rowx("InvoiceCode") = Clsmain.MaxRecord2("PagesNo", "PageNoID")
                        Rowx("ItemID") = Me.CmbItemNo.Text
                        Rowx("CmbItemNameD") = Me.CmbItemName.Text
                        Rowx("UnitID") = Me.CmbUnitName.SelectedValue
                        Rowx("WarehouseID") = Me.CmbWarehoseName.SelectedValue
                        Rowx("Quantity") = Val(Me.TxtQty.Text).ToString
                        Rowx("CostPrice") = Math.Round(Val(Me.TxtPriceCost.Text), 3)
                        Rowx("QuantityFull") = Math.Round(Val(Me.TxtQtyFill.Text), 2)
                        Rowx("BatchNo") = Me.CmbBatchNo.SelectedValue
                        ' The row joins TbD only when the inventory number is numeric; in the
                        ' other case BTNSAVEANDUPDATERECORD refuses the save with a message.
                        If IsNumeric(Me.TxtInvoiceNo.Text) Then TbD.Rows.Add(Rowx)
                        DGVINVOICE.DataSource = TbD
                        MoveRow(1)

                        BTNSAVEANDUPDATERECORD("S") 'Save
                    ElseIf DeleteROW <> "" Then
                        EditInvoice(IsValis(Me.CmbItemNo.Text, Me.CmbUnitName.SelectedValue, Me.CmbWarehoseName.SelectedValue, Me.CmbBatchNo.SelectedValue))
                        BTNSAVEANDUPDATERECORD("U") 'اضافه
                    ElseIf BarCode = "True" Then
                        EditInvoice(IsValis(Me.CmbItemNo.Text, Me.CmbUnitName.SelectedValue, Me.CmbWarehoseName.SelectedValue, Me.CmbBatchNo.SelectedValue))
                        BTNSAVEANDUPDATERECORD("U") 'اضافه
                    Else

                        ' Otherwise the user is asked, with Yes as the default, whether to add to
                        ' the existing line; No leaves the grid and the database unchanged.
                        MyString = MessageBox.Show(Clsmain.GetMsg("ItemRep") + vbNewLine + Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                        ' Check DialogResult "MyString" whether "Yes" or "No".
                        If MyString = vbYes Then
                            EditInvoice(IsValis(Me.CmbItemNo.Text, Me.CmbUnitName.SelectedValue, Me.CmbWarehoseName.SelectedValue, Me.CmbBatchNo.SelectedValue))
                            BTNSAVEANDUPDATERECORD("U") 'اضافه

                        End If
                    End If
                    ' Reset on each path, so the next add starts in accumulate mode with empty
                    ' fields.
                    FillData()
                    DeleteROW = ""
                    ClearText()
                    CmbItemNo.Focus()
                End If
                ' Totals are recomputed even when validation failed.
                SUMTotal()

            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Makes the first cell of the last grid row current so the newest line is scrolled into view.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim RowInx As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, RowInx)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers the S column 1, 2, 3… over the real rows whenever rows are added; deletions do not
    ''' raise this event, so the numbers are not rebuilt then.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Cout As Integer = 1
            For Each dr As DataGridViewRow In DGVINVOICE.Rows
                If Not dr.IsNewRow Then
                    dr.Cells("S").Value = Cout
                    Cout += 1
                End If
            Next dr

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Suppressing Enter stops its KeyPress, while KeyUp still moves focus on to the warehouse.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Only Enter, code 0, Backspace and digits reach the inventory number box.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        If Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Item codes and scanned barcodes are read with an English keyboard layout.
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resolves what was typed or scanned into CmbItemNo. It is tried first as an item ID; if that
    ''' fails and GetUnitBarcode gives 1, it is read as a unit barcode, otherwise as a batch number;
    ''' when all of these fail, the fields are cleared with a message.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave

        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim PName As String = ""
                If (currentLanguage = "ar-Sa") Then
                    PName = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf (currentLanguage = "en-Us") Then
                    PName = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If PName = "" Then
                    ' On the unit-barcode path GetBarcodeUnitItems replaces CmbItemNo with the
                    ' real item ID and sets the name, unit and batch; its result is not checked
                    ' here.
                    If Clsmain.GetUnitBarcode(Me.CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        ' Loads the unit size and default cost for the unit just selected.
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                        ' In scan mode each resolved code adds quantity 1 at once; repeat scans
                        ' then add to the same line through BtnAddItems.
                        If BarCode = "True" Then
                            TxtQty.Text = 1
                            BtnAddItems()   'click
                        End If
                    ElseIf GetBarcodeUnitItems("1") = True Then
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                        If BarCode = "True" Then
                            TxtQty.Text = 1
                            BtnAddItems()   'click
                        End If
                    Else
                        MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                        Me.CmbItemNo.Text = ""
                        Me.CmbItemName.Text = ""
                        Me.CmbItemNo.Focus()
                    End If
                Else

                    ' Item ID path: the unit list is refilled for this item, and the defaults are
                    ' set for whichever unit the refill leaves selected before the batch list is
                    ' loaded.
                    Me.CmbItemName.Text = PName
                    If (currentLanguage = "ar-Sa") Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf (currentLanguage = "en-Us") Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If

                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    Clsmain.GetBatchNo(Me.CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, Me.CmbBatchNo)
                    If BarCode = "True" Then
                        Me.TxtQty.Text = 1
                        BtnAddItems()    'click

                    End If

                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Name entry uses the keyboard layout of the interface language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If (currentLanguage = "ar-Sa") Then
            SetKeyboardLanguage("ar-SA")
        ElseIf (currentLanguage = "en-Us") Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' Looks the typed name up to its item ID and fills units and batches as the ID path does;
    ''' unlike CmbItemNo_Leave, it never adds the item automatically, even in scan mode.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try

            If CmbItemName.Text.Trim <> "" Then

                Dim PNumber As String = ""

                If (currentLanguage = "ar-Sa") Then
                    PNumber = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf (currentLanguage = "en-Us") Then
                    PNumber = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If PNumber = "" Then
                    MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                    Me.CmbItemNo.Text = ""
                    Me.CmbItemName.Text = ""
                    Me.CmbItemName.Focus()
                Else
                    CmbItemNo.Text = PNumber
                    If (currentLanguage = "ar-Sa") Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf (currentLanguage = "en-Us") Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If

                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    Clsmain.GetBatchNo(Me.CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, Me.CmbBatchNo)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Finds an item by unit barcode when Ty is "0", and by batch number for any other Ty, within
    ''' the current branch. Only the first matching row is read; on a match it fills the item, name,
    ''' unit list, unit, batch list and batch and returns True, and otherwise it returns False,
    ''' errors included.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            GetBarcodeUnitItems = False
            Dim sqlconn As New SqlConnection()
            sqlconn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand()
            cmd.Connection = sqlconn
            sqlconn.Open()
            If Ty = "0" Then
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            cmd.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim Reader As SqlDataReader = cmd.ExecuteReader
            If Reader.Read Then
                Me.CmbItemNo.Text = Reader("ItemID").ToString()
                If (currentLanguage = "ar-Sa") Then
                    Me.CmbItemName.Text = Reader("ItemName").ToString()
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                ElseIf (currentLanguage = "en-Us") Then
                    Me.CmbItemName.Text = Reader("ItemNameEng").ToString()
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                End If
                ' The unit list must be filled before the unit is selected, and the batch list
                ' before the batch.
                Me.CmbUnitName.SelectedValue = CInt(Val(Reader("UnitID").ToString()))
                Clsmain.GetBatchNo(Me.CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, Me.CmbBatchNo)
                CmbBatchNo.SelectedValue = Reader("BatchNo").ToString()
                GetBarcodeUnitItems = True
            End If
            Reader.Close()
            sqlconn.Close()
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Enter steps through inventory number, warehouse, item code, quantity, cost and the Add
    ''' button, then back to the item code; the name path goes name, unit, batch, quantity.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbWarehoseName.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves on to the item code; Ctrl opens FrmSearchData with Frm "25" and, unless NOR
    ''' comes back "0", selects that warehouse, which in turn reloads the grid.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()

            Case Keys.ControlKey
                Dim frmsearch As New BasicData.FrmSearchData
                frmsearch.Frm = "25"
                frmsearch.ShowDialog()
                If frmsearch.NOR <> "0" Then
                    CmbWarehoseName.SelectedValue = frmsearch.NOR
                End If
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitName.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves to the cost only when the quantity is above zero; zero, empty, or text that Val
    ''' reads as 0 keeps focus on the quantity.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(Me.TxtQty.Text) > 0 Then
                    Me.TxtPriceCost.Focus()
                    Me.TxtPriceCost.SelectAll()
                Else
                    Me.TxtQty.Focus()
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Enter on a non-empty code jumps to the quantity; leaving the box is what runs
    ''' CmbItemNo_Leave and the lookup.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemNo.Text.Trim <> "" Then
                    Me.TxtQty.Focus()
                    Me.TxtQty.SelectAll()
                Else
                    Me.CmbItemNo.Focus()
                End If
        End Select
    End Sub
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbBatchNo.Focus()
        End Select
    End Sub
    Private Sub BtnAddItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' After a mouse click on Add, focus returns to the item code for the next entry.
    ''' </summary>
    Private Sub BtnAddItem_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnAddItem.MouseClick
        Me.CmbItemNo.Focus()
    End Sub


#End Region

    ''' <summary>
    ''' Runs after Load and puts the user's permission string for this branch into the shared
    ''' PermissionString, which the double-click check also reads.
    ''' </summary>
    Private Sub FrmInventoryStockBarcode_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' Without the CostOfPriceIvoices permission the cost box is masked, and that mask is also
        ' the flag CellFormatting tests to hide the CostPrice column.
        If ClsPer.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices) = True Then

        Else
            Me.TxtPriceCost.PasswordChar = "*"
        End If
        ' The grid is loaded here with the inventory number Load set.
        FillGridAdju()
        CmbItemNo.Focus()

    End Sub
    ''' <summary>
    ''' Changes the display only: the stored CostPrice stays intact while its text is replaced by as
    ''' many '*' as it has characters, so 12.5 shows as "****".
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting

        Try


            If Me.TxtPriceCost.PasswordChar = "*" Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("CostPrice") Then
                    If (Not e.Value Is Nothing) Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If
                End If
            End If

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Also handles warehouse SelectedValueChanged, so leaving the inventory number or changing the
    ''' warehouse reloads the grid whenever the number is not blank.
    ''' </summary>
    Private Sub TxtInvoiceNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInvoiceNo.Leave, CmbWarehoseName.SelectedValueChanged
        If TxtInvoiceNo.Text.Trim <> "" Then
            FillGridAdju()
        End If
    End Sub
    Private Sub TxtPriceCost_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPriceCost.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.BtnAddItem.Focus()

        End Select
    End Sub
    ''' <summary>
    ''' Needs permission 291; the clicked item's ID goes into the shared ItemNo before
    ''' FrmEditPriceItems opens as a child of the same MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If ClsPer.HasPermission(PermissionString, 291) = True Then
            Dim frmprice As New FrmEditPriceItems
            frmprice.MdiParent = Me.MdiParent
            ItemNo = Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
            frmprice.Show()
        End If

    End Sub

    ''' <summary>
    ''' Called directly from several handlers as well as by the combo. It sets the unit size from
    ''' UnitsItems.Qty for the item, unit and branch (Val turns a missing value into 0) and the
    ''' default cost from PricsItems, rounded to 3 decimals.
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        Me.TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        Me.TxtPriceCost.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
    End Sub
    ''' <summary>
    ''' Counts the grid rows and sums Quantity × QuantityFull over them; rows of 2 × 12 and 5 × 1
    ''' give a total of 29, and Val makes empty cells count as 0.
    ''' </summary>
    Function SUMTotal()
        TxtCountItemNo.Text = DGVINVOICE.Rows.Count
        TxtTotalQty.Text = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotalQty.Text = Val(row.Cells("Quantity").Value) * Val(row.Cells("QuantityFull").Value) + Val(TxtTotalQty.Text)
        Next
    End Function
    Private Sub CmbItemNo_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbItemNo.SelectedIndexChanged
    End Sub

    Private Sub CmbUnitName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbUnitName.SelectedIndexChanged
    End Sub

    Private Sub CmbBatchNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.TxtQty.Focus()

        End Select
    End Sub

    Private Sub CmbWarehoseName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbWarehoseName.SelectedIndexChanged

    End Sub
    Private Sub CmbItemName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbItemName.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Exports the grid as text; nothing happens when the grid is empty or the folder dialog is
    ''' cancelled.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            If DGVINVOICE.RowCount = 0 Then
                Exit Sub
            End If
            Dim str As String = ""
            Dim D As New FolderBrowserDialog
            With D
                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = "C:\windows"
                .Description = Clsmain.GetMsg("SelectfolderN")
                If (.ShowDialog = DialogResult.OK) Then
                    str = .SelectedPath
                End If
            End With
            If str = "" Then
                Exit Sub
            End If

            If Not IO.Directory.Exists(str) Then
                System.IO.Directory.CreateDirectory(str)
            End If
            Dim path As String = str & "\" & "InventoryQty.txt"
            ' An existing InventoryQty.txt is deleted first, so the append-mode writer starts a
            ' fresh file.
            If System.IO.File.Exists(path) Then
                My.Computer.FileSystem.DeleteFile(path, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            End If
            Using sw As StreamWriter = New StreamWriter(path, True)


                Dim str1 As String = ""
                Dim str2 As String = ""
                Dim co As Integer = 0
                ' Each row becomes "ItemID@Quantity", with rows joined by CRLF, for example
                ' "1001@5"; Val turns an empty quantity into 0.
                For Each row2 As DataGridViewRow In DGVINVOICE.Rows

                    If str2 = "" Then
                        str2 = System.Convert.ToString(row2.Cells("ItemID").Value) + "@" + System.Convert.ToString(Val(row2.Cells("Quantity").Value)) & ""
                    Else
                        str2 = str2 + vbCrLf + System.Convert.ToString(row2.Cells("ItemID").Value) + "@" + System.Convert.ToString(Val(row2.Cells("Quantity").Value)) & ""
                    End If
                Next
                ' The whole text goes out in one WriteLine, so the file ends with a line break.
                sw.WriteLine(str2)
                MessageBox.Show(Clsmain.GetMsg("FinishedExport"))
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub TxtInvoiceNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtInvoiceNo.TextChanged

    End Sub
End Class
