' Handles record navigation and stock loading for an inventory stocks form. On Shown it loads the
' user's permission string and fills LisNo with the branch's invoice codes. It then shows either
' the document number placed in DocNoR by GetTypeAddj or the last entry. Each navigation step
' moves LisNo's selected index and calls GetInvoiceShow, which loads the selected invoice,
' refreshes the position label and arrow buttons, and locks editing when FYear is set.
' FillGridStock builds a per-warehouse stock table in TbD from opening quantity plus SQL sums
' produced by GetSum, priced by the CmbPrice choice.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class FrmInventoryStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each button's enabled state comes straight from a permission check on PermissionString, so
    ''' that string must already be loaded; CostHide takes the result of the cost-of-price
    ''' permission.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 135)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 136)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 137)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 138)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 56)
        CostHide = ClsPer.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices)

    End Sub

    Private Sub FrmInventoryStocks_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The permission string is read before the list is filled because FILLCOMBOBOXUSER8
        ' receives it as an argument.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "7", LisNo, DocNoR, PermissionString)

        ' Index 2 selects UnitPriceAverage in both FillPrice and FillGridStock.
        CmbPrice.SelectedIndex = 2

        ' A handed-in document number is selected by its text; the comparison and a non-empty
        ' TxtID then confirm it was really found in LisNo, otherwise a message is shown and the
        ' last record is displayed instead.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            BTNLASTRECORD()
        End If

        ' Cleared after use so the handed-in number applies only to this first display.
        DocNoR = ""
    End Sub
    ''' <summary>
    ''' TxtID must hold the selected value before LoadDispayInvoices runs; RecordCount follows so
    ''' the arrows match the new position, and ArchiveFiles comes last so its disabling overrides
    ''' earlier button states. Any error is shown in a message box.
    ''' </summary>
    Public Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub

    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        ' No bounds check here; stepping relies on RecordCount having disabled Previous at index 0
        ' and Next at the last index.
        LisNo.SelectedIndex -= 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex += 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        ' With an empty list this sets index -1, and RecordCount then sees a total of 0 and clears
        ' the data.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    Private Sub RecordCount()
        Try
            Dim PreviousI As Boolean = False
            Dim NextI As Boolean = False
            Dim Totals As Integer = LisNo.Items.Count
            ' Shows a 1-based position, e.g. index 4 in a list of 10 items gives 5 and 10 between
            ' the FromN and ToN texts.
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & (LisNo.SelectedIndex + 1).ToString & Clsmain.GetMsg("ToN") & Totals.ToString

            ' Example: with 10 items, index 0 enables only Next/Last, index 9 enables only
            ' First/Previous, and a single item disables all four.
            If LisNo.SelectedIndex > 0 Then
                PreviousI = True
            End If
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                NextI = True
            End If

            BtnFirst.Enabled = PreviousI
            BtnPrevious.Enabled = PreviousI
            BtnNext.Enabled = NextI
            BtnLast.Enabled = NextI
            ' No records at all means there is nothing to show, so the form's fields are cleared.
            If Totals = 0 Then
                CLEARDATA()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' Sets all four navigation arrows together, as BTNCONTRALTRUE does for the enabled case.
    ''' </summary>
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False

    End Sub

    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
    ''' <summary>
    ''' Only disables editing buttons when FYear is True; when False it leaves the states set
    ''' earlier untouched.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Stores the adjustment type and document number into the shared fields adjuR and DocNoR; the
    ''' Shown handler reads DocNoR, so this must be called before the form is shown. Returns no
    ''' value.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)

        adjuR = Addj
        DocNoR = DocNo
    End Function
    Public Function ChechItemNo(ByVal ItemID As String, ByVal WareID As String) As Boolean
        Try
            Using CON As New SqlConnection
            CON.ConnectionString = SqlConstring
            Dim COMItem As New SqlCommand
            COMItem.Connection = CON
            Dim DRItem As SqlDataReader
            CON.Open()

            ' True when at least one Quantity row exists for the item in this branch and
            ' warehouse. An exception goes on to the caller.
            COMItem.CommandText = "select ItemID FROM dbo.Quantity where  ItemID=@ItemID and BranchID=@BranchID and WarehouseID=@WareID"
            ' A Nothing item ID is sent as an empty string so the parameter always carries a
            ' value.
            COMItem.Parameters.AddWithValue("@ItemID", If(ItemID, ""))
            COMItem.Parameters.AddWithValue("@BranchID", BranchID)
            COMItem.Parameters.AddWithValue("@WareID", WareID)
            DRItem = COMItem.ExecuteReader

            ' Only the existence of a first row matters; its content is not read.
            If DRItem.Read Then
                ChechItemNo = True
            Else
                ChechItemNo = False
            End If

            DRItem.Close()
            CON.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Returns, as a string, the index of the first grid row whose item, warehouse and batch all
    ''' match, e.g. "2" for the third row; returns an empty string when nothing matches or an error
    ''' occurs.
    ''' </summary>
    Function IsValis(ByVal i As String, ByVal i2 As String, ByVal i3 As String) As String
        Try
            IsValis = ""
            For Each rowG As DataGridViewRow In DGVINVOICE.Rows
                If rowG.Cells!ItemID.Value = i And rowG.Cells!WareHouseID.Value = i2 And rowG.Cells!BatchNo.Value = i3 Then
                    Return rowG.Cells!ItemID.RowIndex.ToString
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Maps CmbPrice indexes 0 to 5 onto UnitsItems price columns and reloads TbD with each item's
    ''' price, replacing its previous contents.
    ''' </summary>
    Private Sub FillPrice()
        Try
            Dim PriceG As String = ""
            If CmbPrice.SelectedIndex = 0 Then
                PriceG = "UnitSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                PriceG = "UnitPriceCost"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                PriceG = "UnitPriceAverage"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                PriceG = "UnitMinSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                PriceG = "UnitWholePrice"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                PriceG = "UnitPriceCostOpen"
            End If
            ' The subquery keeps only the unit row that equals the item's MDCodeUnit, so each item
            ' yields one price for its main unit.
            Ad = New SqlDataAdapter("Select ItemID , UnitID," & PriceG & " as Price from UnitsItems Where BranchID=@BranchID and  UnitID=(Select MDCodeUnit from Items where Items.ItemID=UnitsItems.ItemID)", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd = New SqlCommandBuilder(Ad)
            TbD.Clear()
            Ad.Fill(TbD)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads one row per Quantity record of the given warehouse and branch, leaving out items whose
    ''' TypeItems is 1, with opening, in, out and current quantities and a price.
    ''' </summary>
    Private Sub FillGridStock(ByVal WareID As String)
        Try
            Dim PriceG As String = ""
            Dim PriceC As String = ""
            If CmbPrice.SelectedIndex = 0 Then
                PriceG = "UnitSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                PriceG = "UnitPriceCost"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                PriceG = "UnitPriceAverage"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                PriceG = "UnitMinSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                PriceG = "UnitWholePrice"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                PriceG = "UnitPriceCostOpen"
            End If
            ' Correlated per Quantity row; returns 0 when the item has no UnitsItems row for its
            ' main unit in that branch.
            PriceC = "isnull((Select " & PriceG & " from UnitsItems where UnitsItems.ItemID=Quantity.ItemID and UnitsItems.BranchID=Quantity.BranchID and  UnitsItems.UnitID=(Select MDCodeUnit from Items where Items.ItemID=Quantity.ItemID)),0)"

            Dim ItemName As String = ""
            ' The item name column follows the UI language: ItemName for ar-Sa, ItemNameEng for
            ' en-Us.
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
            End If
            Ad = New SqlDataAdapter("Select WareHouseID,ItemID ,(Select " & ItemName & " from Items where ItemID=Quantity.ItemID) as CmbItemNameD,(Select Min(MDCodeUnit) from Items where items.ItemID=Quantity.ItemID) as UnitID,BatchNo, isnull(Round(QuantityIn,2),0) as OtyO," & _
                                    "isnull(Round( " & GetSum("I") & ",2),0)  as QtyIn," & _
                                    "isnull(Round( " & GetSum("O") & ",2),0)  as QtyOut,0.00 as QtyC," & PriceC & " as Price from Quantity Where ItemID in (Select ItemID from Items where TypeItems<>1)  and BranchID=@BranchID and WareHouseID=@WareHouseID ORDER BY ItemID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@WareHouseID", WareID)
            cmd = New SqlCommandBuilder(Ad)
            TbD.Clear()
            Ad.Fill(TbD)
            ' The current quantity is computed here rather than in SQL: opening plus in minus out,
            ' rounded to 2 places, e.g. 10 + 5.5 - 3.25 = 12.25.
            For i As Integer = 0 To TbD.Rows.Count - 1
                TbD.Rows(i).Item("QtyC") = Math.Round(Val(TbD.Rows(i).Item("OtyO")) + Val(TbD.Rows(i).Item("QtyIn")) - Val(TbD.Rows(i).Item("QtyOut")), 2)
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns SQL text, not a number, meant to be embedded in a query over Quantity; it sums
    ''' invoice detail rows matching the outer row's item, warehouse and batch, limited to this
    ''' branch and FinancialID and to invoices up to the form's date and time.
    ''' </summary>
    Function GetSum(ByVal NoR As String)
        ' The cutoff is the date and time control text joined by a space and compared as a string
        ' against DateGr and TimeIN joined the same way.
        Dim DataV As String = DTInvoice.Text & " " & TxtTime.Text
        If NoR = "I" Then
            ' For FrmValue 7, the value used to fill LisNo, only the surplus QuantityBouns minus
            ' Quantity counts as incoming, e.g. Quantity 8 and QuantityBouns 10 adds 2. For 25,
            ' 26, 28 and 30, ProductItem or OfferItem decides whether a row counts here or in the
            ' "O" sum.
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and DateGr +' '+ TimeIN <='" & DataV & "' and  FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))" & _
                "+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValue =7 and DateGr +' '+ TimeIN <='" & DataV & "'))"
        ElseIf NoR = "O" Then
            ' Mirrors the "I" branch: for FrmValue 7 a shortfall counts as outgoing, e.g. Quantity
            ' 10 and QuantityBouns 7 adds 3. FrmValue 25 rows with a nonzero ProductItem count
            ' here, while those with ProductItem 0 count as incoming.
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and DateGr +' '+ TimeIN <='" & DataV & "' and  FrmValue in (2,4,5,9,13,23,25,26,28,31) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')  and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))" & _
                "+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & "  and FinancialID=" & FinancialID & " and  FrmValue =7 and DateGr +' '+ TimeIN <='" & DataV & "'))"
        End If
    End Function
End Class
