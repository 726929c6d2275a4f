Imports System.Data.SqlClient
Imports Xunit

''' <summary>
''' The stock jobs through their own forms, against the database stand-in (db/start.sh): each test
''' opens the form, fills its controls, clicks its buttons and reads the database or the form back.
''' Documents a test saves, the warehouse 93 it adds to branch 1 and the join of item 3 are removed
''' again, and the stock figures and expiry dates put back. Message boxes are answered Yes (or OK)
''' and their texts kept in Shown.
''' </summary>
Public Class InventoryTests
    Inherits JobTest

    ''' <summary>Posting accounts the stock documents need: transfers, inventory, adjustments, differences.</summary>
    Private Shared ReadOnly Posting As New Dictionary(Of Integer, String) From {{9, "110401"}, {11, "110301"}, {12, "52"}, {15, "52"}}
    ''' <summary>
    ''' These are the setting numbers this class inserted itself, so that Dispose removes only those
    ''' and leaves any that existed before.
    ''' </summary>
    Private ReadOnly Added As New List(Of Integer)
    ''' <summary>
    ''' This holds each Quantity row as it was before the test. Dispose writes the three figures
    ''' back to each row by its key.
    ''' </summary>
    Private ReadOnly Stock As New DataTable

    Public Sub New()
        Using Ad As New SqlDataAdapter("SELECT ItemID, BranchID, WareHouseID, BatchNo, QuantityAv, QuantityIn, ExpireDate FROM Quantity", ConString)
            Ad.Fill(Stock)
        End Using
        ' Rows left behind by an earlier run are removed first, so that the inserts below do not
        ' collide with them.
        Exec("DELETE FROM BranchsAndWarehouse WHERE BWCode = 93")
        Exec("DELETE FROM BaracnhAndWarehouseReleted WHERE WarehouseID = 93")
        Exec("INSERT INTO BranchsAndWarehouse (BWCode, BwCodeID, BWAccID, BWBrWaName, BWBrWaNameEng, BWType) VALUES (93, '93', '110301', 'Store 93', 'Store 93', 1)")
        Exec("INSERT INTO BaracnhAndWarehouseReleted (BranchID, WarehouseID) VALUES (1, 93)")
        ' A posting account is added only where none is set for that number, and its number is
        ' then recorded in Added.
        For Each P In Posting
            If Count("SettingAccount WHERE SettType = 0 AND SettNo = @P0", P.Key) = 0 Then
                Exec("INSERT INTO SettingAccount (SettType, SettNo, AccID) VALUES (0, @P0, @P1)", P.Key, P.Value)
                Added.Add(P.Key)
            End If
        Next
    End Sub

    Public Overrides Sub Dispose()
        ' The base Dispose runs first. It stops the answering timer and disposes the forms before
        ' their documents are deleted.
        MyBase.Dispose()
        For Each Code In Saved
            ' A document's lines are deleted before its header.
            Exec("DELETE FROM AllInvoicesDetails WHERE InvoiceCode = @P0", Code)
            Exec("DELETE FROM AllInvoices WHERE InvoiceCode = @P0", Code)
        Next
        Exec("DELETE FROM BaracnhAndWarehouseReleted WHERE WarehouseID = 93")
        Exec("DELETE FROM BranchsAndWarehouse WHERE BWCode = 93")
        ' This removes the join that the join report test inserts for item 3.
        Exec("DELETE FROM ItemsJoin WHERE JoinItem = '3'")
        For Each R As DataRow In Stock.Rows
            ' The parameters are out of column order. The first parameter is QuantityAv (column
            ' 4), the next four are the key columns 0 to 3, and the last two are QuantityIn and
            ' ExpireDate. Rows inserted during a test are absent from the snapshot and so are not
            ' touched here.
            Exec("UPDATE Quantity SET QuantityAv = @P0, QuantityIn = @P5, ExpireDate = @P6 WHERE ItemID = @P1 AND BranchID = @P2 AND WareHouseID = @P3 AND BatchNo = @P4", R(4), R(0), R(1), R(2), R(3), R(5), R(6))
        Next
        For Each N In Added
            Exec("DELETE FROM SettingAccount WHERE SettType = 0 AND SettNo = @P0", N)
        Next
    End Sub

    ''' <summary>Runs the search of the inventory's items form as soon as it shows.</summary>
    Protected Overrides Sub AnswerForm(F As Form)
        ' This runs at every timer tick while the search form is visible, which clicks BtnShow
        ' again on each tick.
        If TypeOf F Is Inventory_Stocks.FrmInventorySearchItems AndAlso F.Visible Then Click(F, "BtnShow")
    End Sub

    ''' <summary>Enters one line as a user does: the item number, leaving it, then the quantity.</summary>
    Private Shared Sub AddLine(F As Form, Item As String, Qty As String)
        ' The item box gets the focus first, so that moving the focus to the quantity raises its
        ' leave handling. DoEvents lets that handling finish before the quantity is typed.
        CType(C(F, "CmbItemNo"), Control).Focus()
        C(F, "CmbItemNo").Text = Item
        CType(C(F, "TxtQty"), Control).Focus()
        Application.DoEvents()
        C(F, "TxtQty").Text = Qty
        Click(F, "BtnAddItem")
    End Sub

    ''' <summary>A document of branch 1 and year 1 with one line of Qty of Item, removed again.</summary>
    Private Sub AddDocument(Code As Integer, FrmValue As Integer, Item As String, Qty As Double, DateGr As String)
        ' The document's code and number are the same value, and its net is ten times the
        ' quantity: 4 pieces give 40. The line uses unit 2 and warehouse 2, and its price is 10.
        Exec("INSERT INTO AllInvoices (InvoiceCode, InvoiceID, FrmValue, BranchID, FinancialID, DateGr, TimeIN, PrCuID, NetInv) VALUES (@P0, @P0, @P1, 1, 1, @P2, '10:00', 1, @P3)", Code, FrmValue, DateGr, Qty * 10)
        Exec("INSERT INTO AllInvoicesDetails (InvoiceCode, ItemID, UnitID, WarehouseID, Quantity, QuantityFull, Price, NetDetails, OtherPrice) VALUES (@P0, @P1, 2, 2, @P2, 1, 10, @P3, 5)", Code, Item, Qty, Qty * 10)
        ' Recording the code in Saved means Dispose deletes both the header and its lines.
        Saved.Add(Code.ToString())
    End Sub

    ''' <summary>A new transfer of 3 of item 1 to warehouse To of branch 1; returns its InvoiceCode.</summary>
    Private Function NewTransfer(F As Inventory_Stocks.FrmTransferBranches, ToWarehouse As Integer) As String
        Click(F, "BtnNew")
        ' The code is read as soon as BtnNew sets it. It is recorded even when a save is later
        ' refused, so that Dispose can always delete it.
        Dim Code As String = C(F, "TxtID").Text
        Saved.Add(Code)
        C(F, "CmbBranchTo").SelectedValue = 1
        ' The target warehouse is set after the target branch.
        CType(C(F, "CmbWarehouseTo"), ComboBox).SelectedValue = ToWarehouse
        AddLine(F, "1", "3")
        Return Code
    End Function

    <Fact>
    Public Sub TransferIsSavedFoundAgainAndDeleted()
        Dim F = Open(New Inventory_Stocks.FrmTransferBranches)
        ' The transfer goes to warehouse 93, which the constructor joined to branch 1.
        Dim Code = NewTransfer(F, 93)
        CType(C(F, "CmbCostCenter"), ComboBox).SelectedValue = 4
        Dim No As String = C(F, "TxtInvoiceNo").Text
        Assert.Single(Rows(F))
        Click(F, "BtnSave")
        ' A transfer is expected to be saved with FrmValue 5.
        Assert.Equal(5, CInt(Scalar("SELECT FrmValue FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        Assert.Equal(No, CStr(Scalar("SELECT InvoiceID FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        Assert.Equal(3.0, CDbl(Scalar("SELECT Quantity FROM AllInvoicesDetails WHERE InvoiceCode = @P0 AND ItemID = '1'", Code)))
        ' The line keeps warehouse 2, which is the source of the transfer, while warehouse 93 is
        ' the target.
        Assert.Equal(2, CInt(Scalar("SELECT WarehouseID FROM AllInvoicesDetails WHERE InvoiceCode = @P0", Code)))

        ' Found again as the document search opens it.
        Dim G As New Inventory_Stocks.FrmTransferBranches
        ' The document number is passed before the form is shown, so that the form loads that
        ' document when it opens.
        G.GetTypeAddj(0, No)
        Open(G)
        Assert.Equal(No, C(G, "TxtInvoiceNo").Text)
        Assert.Equal("1", CStr(Rows(G).Single().Cells("ItemID").Value))
        ' Its branch, warehouse and cost centre are shown again and kept by Edit and Save.
        Assert.Equal(1, CInt(CType(C(G, "CmbBranchTo"), ComboBox).SelectedValue))
        Assert.Equal(93, CInt(CType(C(G, "CmbWarehouseTo"), ComboBox).SelectedValue))
        Assert.Equal(4, CInt(CType(C(G, "CmbCostCenter"), ComboBox).SelectedValue))
        Click(G, "BtnEdit")
        Shown.Clear()
        Click(G, "BtnSave")
        ' After Edit and Save the header keeps the target warehouse in PayType, the target branch
        ' in QutationID and the cost centre in CostCenterID.
        Assert.Equal(93, CInt(Scalar("SELECT PayType FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        Assert.Equal(1, CInt(Scalar("SELECT QutationID FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        Assert.Equal(4, CInt(Scalar("SELECT CostCenterID FROM AllInvoices WHERE InvoiceCode = @P0", Code)))

        ' The deletion's question is answered Yes by the base class's timer.
        Click(G, "BtnDelete")
        Assert.Equal(0, Count("AllInvoices WHERE InvoiceCode = @P0", Code))
        Assert.Equal(0, Count("AllInvoicesDetails WHERE InvoiceCode = @P0", Code))
    End Sub

    <Fact>
    Public Sub TransferToItsOwnWarehouseIsRefused()
        Dim F = Open(New Inventory_Stocks.FrmTransferBranches)
        ' Warehouse 2 is also the source warehouse of every line, so this transfer points back at
        ' its own stock.
        Dim Code = NewTransfer(F, 2)
        Assert.Single(Rows(F))
        Shown.Clear()
        Click(F, "BtnSave")
        ' Exactly one message must appear, and nothing may be written.
        Assert.Single(Shown)
        Assert.Equal(0, Count("AllInvoices WHERE InvoiceCode = @P0", Code))
    End Sub

    <Fact>
    Public Sub TransferReportListsTheSavedTransfer()
        Dim F = Open(New Inventory_Stocks.FrmTransferBranches)
        NewTransfer(F, 93)
        Dim No As String = C(F, "TxtInvoiceNo").Text
        Click(F, "BtnSave")
        Dim R = Open(New Inventory_Stocks.FrmReportOfTransferBranches)
        Click(R, "BtnShow")
        Dim Line = Rows(R).Single(Function(X) Convert.ToString(X.Cells("InvoiceID").Value) = No)
        ' Either of the two names of branch 1 is accepted, whichever language the session shows.
        Assert.Contains(Convert.ToString(Line.Cells("BranchTo").Value), {"Main Branch", "الفرع الرئيسي"})
    End Sub

    <Fact>
    Public Sub IncreaseAdjustmentIsSavedAndListedBySearch()
        Dim F As New Inventory_Stocks.FrmEditAdjustment
        ' Kind 0 is passed before the form opens. It is later read back as index 0 of the search's
        ' type list.
        F.GetTypeAddj(0, "")
        Open(F)
        Click(F, "BtnNew")
        Dim Code As String = C(F, "TxtID").Text
        Saved.Add(Code)
        AddLine(F, "2", "4")
        Assert.Single(Rows(F))
        Click(F, "BtnSave")
        ' An adjustment of kind 0 is expected to be saved with FrmValue 1.
        Assert.Equal(1, CInt(Scalar("SELECT FrmValue FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        Assert.Equal(4.0, CDbl(Scalar("SELECT Quantity FROM AllInvoicesDetails WHERE InvoiceCode = @P0 AND ItemID = '2'", Code)))
        Dim No As String = C(F, "TxtInvoiceNo").Text

        Click(F, "BtnFind")
        ' The search form is opened by BtnFind and not by Open, so it is added to Opened here to
        ' be disposed after the test.
        Dim R = Application.OpenForms.OfType(Of Inventory_Stocks.FrmReportEditAdjustment)().Single()
        Opened.Add(R)
        Application.DoEvents()
        Assert.Equal(0, CType(C(R, "CmbTypeEdit"), ComboBox).SelectedIndex)
        Assert.Contains(Rows(R), Function(X) Convert.ToString(X.Cells("InvoiceID").Value) = No)
    End Sub

    <Fact>
    Public Sub AdjustmentWithoutLinesIsNotSaved()
        Dim F As New Inventory_Stocks.FrmEditAdjustment
        ' Kind 1 is used here. Saving with no lines must give a message and write no header.
        F.GetTypeAddj(1, "")
        Open(F)
        Click(F, "BtnNew")
        Dim Code As String = C(F, "TxtID").Text
        Saved.Add(Code)
        Shown.Clear()
        Click(F, "BtnSave")
        Assert.NotEmpty(Shown)
        Assert.Equal(0, Count("AllInvoices WHERE InvoiceCode = @P0", Code))
    End Sub

    <Fact>
    Public Sub StockCountIsSavedWithTheCountedQuantities()
        Dim F = Open(New Inventory_Stocks.FrmInventoryStocks)
        Click(F, "BtnNew")
        Dim Code As String = C(F, "TxtID").Text
        Saved.Add(Code)
        ' This fills the grid with the items, and their counted quantities are then edited in
        ' place.
        Click(F, "BtnInventorySearchItems")
        Dim Line = Rows(F).First(Function(X) Convert.ToString(X.Cells("ItemID").Value) = "1")
        Line.Cells("QuantityBouns").Value = 97
        Shown.Clear()
        Click(F, "BtnSave")
        ' A stock count is expected to be saved with FrmValue 7. Its counted quantity goes to
        ' QuantityBouns.
        Assert.Equal(7, CInt(Scalar("SELECT FrmValue FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        Assert.Equal(97.0, CDbl(Scalar("SELECT QuantityBouns FROM AllInvoicesDetails WHERE InvoiceCode = @P0 AND ItemID = '1'", Code)))

        ' The stock is now the counted quantity, and the index of items shows it.
        Assert.Equal(97.0, QuantityAv("1"))
        Dim R = Open(New Inventory_Stocks.FrmInderxOfItems)
        Click(R, "BtnShow")
        Assert.Equal(97.0, Val(Rows(R).First(Function(X) Convert.ToString(X.Cells("ItemID").Value) = "1").Cells("QuantityAv").Value))
    End Sub

    <Fact>
    Public Sub StockCountWithAnEmptyCellInALineIsNotSaved()
        Dim F = Open(New Inventory_Stocks.FrmInventoryStocks)
        Click(F, "BtnNew")
        Dim Code As String = C(F, "TxtID").Text
        Saved.Add(Code)
        Click(F, "BtnInventorySearchItems")
        ' Blanking a single cell of a single line is enough to block the whole save.
        Rows(F).First(Function(X) Convert.ToString(X.Cells("ItemID").Value) = "1").Cells("QuantityFull").Value = DBNull.Value
        Shown.Clear()
        Click(F, "BtnSave")
        Assert.NotEmpty(Shown)
        Assert.Equal(0, Count("AllInvoices WHERE InvoiceCode = @P0", Code))
    End Sub

    <Fact>
    Public Sub IndexesOfItemsSplitEachBalanceOverItsOwnUnitsInGroupOrder()
        ' Items 1 and 2, of one group, come in boxes of 12 too, and item 1 has a unit in another branch.
        Exec("INSERT INTO UnitsItems (BranchID, ItemID, UnitID, Qty) VALUES (1, '1', 3, 12), (1, '2', 3, 12), (9, '1', 2, 1)")
        ' Setting both items to 100.5 pieces makes the unit split give a remainder that is not
        ' whole.
        Exec("UPDATE Quantity SET QuantityAv = 100.5 WHERE ItemID IN ('1', '2') AND BranchID = 1 AND WareHouseID = 2")
        Try
            ' Both index forms are driven with the same settings and must give the same split.
            For Each F As Form In {Open(New Inventory_Stocks.FrmInderxOfItems), Open(New Inventory_Stocks.FrmInderxOfItemsSum)}
                CType(C(F, "ChMainUnit"), CheckBox).Checked = False
                ' The split is asserted once the main-unit box is cleared and order 2 is chosen.
                CType(C(F, "CmbOrder"), ComboBox).SelectedIndex = 2
                CType(C(F, "CmbWarehouse"), ComboBox).SelectedValue = 2
                Click(F, "BtnShow")
                ' 100.5 pieces are 8 boxes and 4.5 pieces.
                For Each Item In {"1", "2"}
                    ' 100.5 pieces split as 8 boxes of 12 (96 pieces) plus 4.5 pieces. Sorting by
                    ' QtyFill descending puts the box line first. Item 1's unit in branch 9 must
                    ' add no line, since exactly two values are expected.
                    Assert.Equal({8.0, 4.5}, Rows(F).Where(Function(X) Convert.ToString(X.Cells("ItemID").Value) = Item).OrderByDescending(Function(X) Val(X.Cells("QtyFill").Value)).Select(Function(X) Val(X.Cells("QuantityAv").Value)))
                Next
            Next
        Finally
            ' The added units are removed even when an assertion fails.
            Exec("DELETE FROM UnitsItems WHERE UnitID = 3 OR BranchID = 9")
        End Try
    End Sub

    <Fact>
    Public Sub StockCountFromTheDeviceTakesCountDifferencesOfEachBatchOnce()
        ' A second batch row gives item 1 two batches in warehouse 2.
        Exec("INSERT INTO Quantity (ItemID, BranchID, WareHouseID, BatchNo, QuantityIn, QuantityAv) VALUES ('1', 1, 2, 'B93', 10, 10)")
        Dim File = IO.Path.GetTempFileName()
        Try
            IO.File.WriteAllText(File, "1,50" & vbCrLf)
            Dim F = Open(New Inventory_Stocks.FrmInventoryStocks)
            Click(F, "BtnNew")
            F.ReadFileSql(File, "2", ",")
            Dim Before = CDbl(Rows(F).Single().Cells("Quantity").Value)
            ' This adds a count document (FrmValue 7) of 4 pieces of item 1, dated yesterday.
            AddDocument(93104, 7, "1", 4, Date.Today.AddDays(-1).ToString("yyyy/MM/dd"))
            F.ReadFileSql(File, "2", ",")
            ' Reading the same file again must lower the line by exactly 4. That is, the earlier
            ' count is taken once, not once for each of the two batches.
            Assert.Equal(Before - 4, CDbl(Rows(F).Single().Cells("Quantity").Value))
        Finally
            IO.File.Delete(File)
            Exec("DELETE FROM Quantity WHERE ItemID = '1' AND BatchNo = 'B93'")
        End Try
    End Sub

    <Fact>
    Public Sub FirstPeriodStockIsSaved()
        Dim F = Open(New Inventory_Stocks.FrmInventoryFirstStocks)
        Click(F, "BtnInventorySearchItems")
        ' The grid is filled first and then made editable with Edit.
        Click(F, "BtnEdit")
        Rows(F).First(Function(X) Convert.ToString(X.Cells("ItemID").Value) = "3").Cells("QuantityIn").Value = 120
        Shown.Clear()
        Click(F, "BtnSave")
        ' The snapshot puts the stock of item 3 back in Dispose.
        Assert.Equal(120.0, CDbl(Scalar("SELECT QuantityIn FROM Quantity WHERE ItemID = '3' AND BranchID = 1 AND WareHouseID = 2")))
    End Sub

    <Fact>
    Public Sub FirstPeriodStockFromTheDeviceCountsAUnitBarcodeInItsUnits()
        Exec("INSERT INTO UnitsItems (BranchID, ItemID, UnitID, Qty, UnitBarcode) VALUES (1, '1', 93, 12, 'BOX93')")
        Dim File = IO.Path.GetTempFileName()
        Try
            ' The file names a unit barcode rather than an item number.
            IO.File.WriteAllText(File, "BOX93,3" & vbCrLf)
            Dim F = Open(New Inventory_Stocks.FrmInventoryFirstStocks)
            Click(F, "BtnInventorySearchItems")
            F.ReadFileSql(File, "2", ",")
            ' 3 boxes of 12 pieces each are read as 36 pieces.
            Assert.Equal(36.0, CDbl(Rows(F).Single().Cells("QuantityIn").Value))
        Finally
            IO.File.Delete(File)
            Exec("DELETE FROM UnitsItems WHERE UnitBarcode = 'BOX93'")
        End Try
    End Sub

    <Fact>
    Public Sub StockDocumentsOpenedFromOtherFormsShowTheirLines()
        ' This document is saved with FrmValue 6, and its note is later expected on the receives
        ' form.
        Exec("INSERT INTO AllInvoices (InvoiceCode, InvoiceID, FrmValue, BranchID, FinancialID, DateGr, NetInv, Note) VALUES (93001, 93001, 6, 1, 1, '2026/03/01', 15, 'received')")
        Exec("INSERT INTO AllInvoicesDetails (InvoiceCode, ItemID, UnitID, WarehouseID, Quantity, QuantityFull, Price, NetDetails) VALUES (93001, '3', 2, 2, 1, 1, 15, 15)")
        Saved.Add("93001")
        Dim F As New Inventory_Stocks.FrmReceivesBranches
        F.GetTypeAddj(0, "93001")
        Open(F)
        Assert.Equal("3", CStr(Rows(F).Single().Cells("ItemID").Value))
        ' The document's note is shown in LblDoc.
        Assert.Contains("received", CStr(C(F, "LblDoc").Text))

        ' A number of another document type is not shown.
        Dim G As New Inventory_Stocks.FrmSalemanOutStocks
        ' The salesman form is opened on a number saved under another FrmValue. It must show no
        ' lines and exactly one message.
        G.GetTypeAddj(1, "93001")
        Shown.Clear()
        Open(G)
        Assert.Empty(Rows(G))
        Assert.Single(Shown)
    End Sub

    <Fact>
    Public Sub ProfitItemsSumBranchesListsAndPrintsTheDatesTyped()
        Dim Today = Date.Today.ToString("yyyy/MM/dd")
        ' This adds a document with FrmValue 9 for item 1, dated today.
        AddDocument(93101, 9, "1", 3, Today)
        Dim F = Open(New Inventory_Stocks.FrmProfitItemsSumBranches)
        C(F, "DTFrom").Text = Today : C(F, "DTTo").Text = Today
        C(F, "FromTime").Text = "00:00" : C(F, "ToTime").Text = "23:59"
        Click(F, "BtnShow")
        Assert.Contains(Rows(F), Function(R) Convert.ToString(R.Cells("BranchIDR").Value) = "1")
        Click(F, "BtnPrint")
        Dim Report = Application.OpenForms.OfType(Of Reports.FrmMainReport)().Last()
        ' The printed report's Per1 text joins the typed dates with the typed times.
        Assert.Contains("From Date : " & Today & " 00:00 To Date : " & Today & " 23:59", Report.Report.DataDefinition.ParameterFields("Per1").ValueText)

        ' A January 2025 range must drop branch 1, because today's document falls outside it.
        C(F, "DTFrom").Text = "2025/01/01" : C(F, "DTTo").Text = "2025/01/31"
        Click(F, "BtnShow")
        Assert.DoesNotContain(Rows(F), Function(R) Convert.ToString(R.Cells("BranchIDR").Value) = "1")
    End Sub

    <Fact>
    Public Sub ItemRequierdQuantitySalesShowsMonthlyAveragesOnceToIsTyped()
        ' The same item gets 10 pieces in a document with FrmValue 12 and 2 pieces in one with
        ' FrmValue 9, both in March 2026.
        AddDocument(93102, 12, "3", 10, "2026/03/01")
        AddDocument(93103, 9, "3", 2, "2026/03/01")
        Dim F = Open(New Inventory_Stocks.FrmItemRequierdQuantitySales)
        ' With To still blank, no fill runs as the form opens, and Show is left to be clicked.
        Assert.True(CType(C(F, "BtnShow"), Button).Enabled)
        Assert.Empty(Shown)
        ' Show with To blank says why the grid stays empty.
        Click(F, "BtnShow")
        Assert.NotEmpty(Shown)
        C(F, "DTFrom").Text = "2026/01/01" : C(F, "DTTo").Text = "2026/12/31"
        C(F, "CmbItemFromNo").Text = "3"
        Click(F, "BtnShow")
        Dim Line = Rows(F).Single(Function(R) Convert.ToString(R.Cells("ItemID").Value) = "3")
        ' Over the twelve months, 10 in averages 10 / 12 = 0.83 a month, 2 out averages 2 / 12 =
        ' 0.17, and 10 - 2 = 8 is left.
        Assert.Equal({10.0, 0.83, 2.0, 0.17, 8.0, 0.16}, {"QtyIn", "QtyMuIn", "QtyOut", "QtyMuOut", "QtyC", "QtyR"}.Select(Function(N) CDbl(Line.Cells(N).Value)))
    End Sub

    <Fact>
    Public Sub InventoryPagesSaveAnExpiryDateOfTheYearOnly()
        ' The expiry date of item 1 in warehouse 2 is read before and after each save.
        Dim Expiry = "SELECT ExpireDate FROM Quantity WHERE ItemID = '1' AND BranchID = 1 AND WareHouseID = 2"
        Dim Before = Scalar(Expiry)
        Dim F = Open(New Inventory_Stocks.FrmInventoryPages)
        C(F, "CmbItemFromNo").Text = "1"
        Click(F, "BtnShow")
        Dim Line = Rows(F).Single()
        ' Making the expiry cell current runs the grid's cell handling, and the form must still
        ' show its single line afterwards.
        CType(C(F, "DGVINVOICE"), DataGridView).CurrentCell = Line.Cells("ExpireDate")
        Application.DoEvents()
        Assert.Single(Rows(F))

        Line.Cells("ExpireDate").Value = "2025/06/30"
        Shown.Clear()
        Click(F, "BtnSave")
        ' A date in 2025 is refused with the DateExpirNotInYear message, and the stored date stays
        ' as it was.
        Assert.Contains(New Classes.ClsClasses().GetMsg("DateExpirNotInYear"), Shown.Single())
        Assert.Equal(Before, Scalar(Expiry))
        Line.Cells("ExpireDate").Value = "2027/06/30"
        Click(F, "BtnSave")
        ' A date in 2027 is saved as typed. The snapshot puts the old date back in Dispose.
        Assert.Equal("2027/06/30", CStr(Scalar(Expiry)))
    End Sub

    <Fact>
    Public Sub ReportJoinItemsNamesTheComponentsInTheSessionsLanguage()
        ' Item 3 is made a join of 2 pieces of item 1.
        Exec("INSERT INTO ItemsJoin (JoinItem, ItemID, UnitID, Quantity) VALUES ('3', '1', 2, 2)")
        Dim F = Open(New Inventory_Stocks.FrmReportJoinItems)
        Click(F, "BtnShow")
        ' The joined item comes first and then its component. Each is shown as name, unit and
        ' group, joined by spaces.
        Assert.Equal({"Item Three Piece General", "Item One Piece General"}, Rows(F).Select(Function(R) R.Cells("ItemName").Value & " " & R.Cells("Unit").Value & " " & R.Cells("Groups").Value))
    End Sub

    <Fact>
    Public Sub StockBarcodeListsNoLineThatASheetWithoutNumberCannotSave()
        Dim F = Open(New Inventory_Stocks.FrmInventoryStockBarcode)
        CType(C(F, "CmbWarehoseName"), ComboBox).SelectedValue = 2
        ' The sheet number is blanked before the line is added.
        C(F, "TxtInvoiceNo").Text = ""
        Dim Lines = Rows(F).Count
        AddLine(F, "1", "5")
        ' The line count must not grow when the sheet has no number.
        Assert.Equal(Lines, Rows(F).Count)
    End Sub

    <Fact>
    Public Sub ItemExpiredDateDoubleClickOnSeparatorOrTotalsOpensNoItem()
        Dim F = Open(New Inventory_Stocks.FrmItemExpiredDate)
        Dim Grid = CType(C(F, "DGVINVOICE"), DataGridView)
        ' Only the last two lines of the grid are double-clicked.
        For Each Line In Rows(F).Skip(Rows(F).Count - 2)
            Grid.CurrentCell = Line.Cells("ItemID")
            ' The private double-click handler is invoked through reflection with the cell of each
            ' line.
            GetType(Inventory_Stocks.FrmItemExpiredDate).GetMethod("DGVINVOICE_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {Grid, New DataGridViewCellEventArgs(Line.Cells("ItemID").ColumnIndex, Line.Index)})
        Next
        ' None of those double-clicks may open the items form.
        Assert.Empty(Application.OpenForms.OfType(Of BasicData.FrmItems)())
    End Sub

    <Fact>
    Public Sub MantenPriceItemsWritesDecimalCostUnderACommaCulture()
        ' This adds a document with FrmValue 9 for item 3, whose cost is rewritten below.
        AddDocument(93104, 9, "3", 2, "2026/03/01")
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
        ' German formatting uses a comma as its decimal separator, so the cost must still reach
        ' the database as 12.5 rather than 125 or a failure.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim F = Open(New Inventory_Stocks.FrmMantenPriceItems)
            C(F, "DTFrom").Text = "2026/01/01" : C(F, "DTTo").Text = "2026/12/31"
            C(F, "FromTime").Text = "00:00" : C(F, "ToTime").Text = "23:59"
            C(F, "CmbItemFromNo").Text = "3"
            Click(F, "BtnShow")
            Rows(F).Single().Cells("PriceAverage").Value = 12.5
            Click(F, "BtnManten")
            Assert.Equal(12.5, CDbl(Scalar("SELECT CostPrice FROM AllInvoicesDetails WHERE InvoiceCode = @P0", 93104)))
        Finally
            ' The thread's culture is put back even when the test fails.
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
    End Sub

    <Fact>
    Public Sub MovementItemsCustomerLoadsNothingWithoutTheShowRight()
        Exec("DELETE FROM UserDataPermission WHERE UserID=99102")
        ' The permission string has 1000 characters. All of them are '1' except the one at index
        ' 480, which is '0'.
        Exec("INSERT INTO UserDataPermission (UserID,BranchID,PermssisonString) VALUES (99102,1,@P0)", New String("1"c, 480) & "0" & New String("1"c, 519))
        Dim User = Inventory_Stocks.ModInventory.UserLoginID
        ' The login is switched to the restricted user for this form only and restored in Finally.
        Inventory_Stocks.ModInventory.UserLoginID = "99102"
        Try
            Dim F = Open(New Inventory_Stocks.FrmMovementItemsCustomer)
            ' Without that right, Show is disabled and the grid stays empty as the form opens.
            Assert.False(CType(C(F, "BtnShow"), Button).Enabled)
            Assert.Empty(Rows(F))
        Finally
            Inventory_Stocks.ModInventory.UserLoginID = User
            Exec("DELETE FROM UserDataPermission WHERE UserID=99102")
        End Try
    End Sub

    <Fact>
    Public Sub MovementItemsOnlyOpensTheNextDayOnTheBalanceItsMovementsReached()
        ' A line of type 26 without product item shows as outgoing; the opening balance of a later
        ' start must count it the same way.
        AddDocument(93105, 26, "3", 4, "2026/02/10")
        ' Clearing ProductItem turns the line of this FrmValue 26 document into an outgoing one.
        Exec("UPDATE AllInvoicesDetails SET ProductItem = '0' WHERE InvoiceCode = 93105")
        Dim F = Open(New Inventory_Stocks.FrmMovementItemsOnly)
        C(F, "CmbItemNo").Text = "3"
        C(F, "DTFrom").Text = "2026/02/10" : C(F, "DTTo").Text = "2026/12/31"
        Click(F, "BtnShow")
        Dim Line = Rows(F).Single(Function(R) Convert.ToString(R.Cells("InvoiceCode").Value) = "93105")
        Assert.Equal(4.0, Val(Line.Cells("QtyOut").Value))
        ' This is the balance after the document of 10 February.
        Dim Reached = Val(Line.Cells("QtyBalance").Value)
        C(F, "DTFrom").Text = "2026/02/11"
        Click(F, "BtnShow")
        ' Starting a day later, the first line's balance must open at the balance reached above.
        Assert.Equal(Reached, Val(Rows(F).First().Cells("QtyBalance").Value))
    End Sub

    <Fact>
    Public Sub ReceiveReportListsAReceiptChosenByNumberAndDate()
        AddDocument(93106, 6, "3", 1, "2026/03/01")
        Dim F = Open(New Inventory_Stocks.FrmReportOfReceiveBranches)
        ' The receipt is chosen by the same number at both ends of the range and by a date range
        ' that covers it.
        C(F, "TxtFromNo").Text = "93106" : C(F, "TxtToNo").Text = "93106"
        C(F, "DTFrom").Text = "2026/01/01" : C(F, "DTTo").Text = "2026/12/31"
        Click(F, "BtnShow")
        Assert.Contains(Rows(F), Function(R) Convert.ToString(R.Cells("InvoiceID").Value) = "93106")
    End Sub

    <Fact>
    Public Sub StockInventoryCountsSpecialOfferOutLinesAsOutgoing()
        ' This document has FrmValue 31, and its line is marked as an offer item below.
        AddDocument(93107, 31, "3", 2, "2026/03/01")
        Exec("UPDATE AllInvoicesDetails SET OfferItem = '1' WHERE InvoiceCode = 93107")
        Dim F = Open(New Inventory_Stocks.FrmStockInventory)
        C(F, "DTFrom").Text = "2026/01/01" : C(F, "DTTo").Text = "2026/12/31"
        ' Order 18 is chosen from the document order list.
        CType(C(F, "CmbOrderDoc"), ComboBox).SelectedIndex = 18
        Click(F, "BtnShow")
        Dim Line = Rows(F).Single(Function(R) Convert.ToString(R.Cells("ItemID").Value) = "3")
        ' The offer line counts 2 pieces out and nothing in.
        Assert.Equal({0.0, 2.0}, {Val(Line.Cells("QtyIn").Value), Val(Line.Cells("QtyOut").Value)})
    End Sub
End Class
