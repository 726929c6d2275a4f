Imports System.Configuration
''' <summary>
''' The program's main window: an MDI parent that starts the session from the settings file and
''' whose menu opens the job forms of the parts.
''' </summary>
Public Class FrmPrintes
    Inherits Form

    ''' <summary>
    ''' Built in the constructor with one top item per Jobs key, then set as MainMenuStrip, so the
    ''' MDI child forms' menus merge into it.
    ''' </summary>
    Private ReadOnly MainMenu As New MenuStrip

    ''' <summary>The job forms of each part, by the menu that lists them.</summary>
    Friend Shared ReadOnly Jobs As New Dictionary(Of String, Type()) From {
        {"Accounting", {GetType(Accounting.FrmChartAccount), GetType(Accounting.FrmAccountCustomerBalance), GetType(Accounting.FrmAccountProviderBalance),
            GetType(Accounting.FrmAccountFundBalance), GetType(Accounting.FrmAccountCustomerDebit), GetType(Accounting.FrmAccountProviderCredit),
            GetType(Accounting.FrmDebitLimit), GetType(Accounting.FrmReportAccountEmployment), GetType(Accounting.FrmReportOfStatmentAccount),
            GetType(Accounting.FrmReportOfStatmentAccountMult), GetType(Accounting.FrmReportOfStatmentAccountYears), GetType(Accounting.FrmSearchDocumnets)}},
        {"Basic data", {GetType(BasicData.FrmItems), GetType(BasicData.FrmGroups), GetType(BasicData.FrmGroupsSub), GetType(BasicData.FrmCompanys), GetType(BasicData.FrmUnits),
            GetType(BasicData.FrmGroupsAsset), GetType(BasicData.FrmCurrency), GetType(BasicData.FrmCostCenters), GetType(BasicData.FrmBranches), GetType(BasicData.FrmWarehouse),
            GetType(BasicData.FrmReleltedBranch), GetType(BasicData.FrmCustomers), GetType(BasicData.FrmGroupsCustomer), GetType(BasicData.FrmProviders), GetType(BasicData.FrmGroupsProvider),
            GetType(BasicData.FrmCarsData), GetType(BasicData.FrmItemAlternative), GetType(BasicData.FrmItemJoins), GetType(BasicData.FrmCopyItems), GetType(BasicData.FrmCopyTaxAllItems),
            GetType(BasicData.FrmDeleteMulteItems), GetType(BasicData.FrmBarcodeSetting), GetType(BasicData.FrmImportItems), GetType(BasicData.FrmImportCustomer),
            GetType(BasicData.FrmImportSupplier), GetType(BasicData.FrmImportEmployees)}},
        {"Inventory", {GetType(Inventory_Stocks.FrmInventoryStocks), GetType(Inventory_Stocks.FrmInventoryFirstStocks), GetType(Inventory_Stocks.FrmInventoryStockBarcode),
            GetType(Inventory_Stocks.FrmInventoryPages), GetType(Inventory_Stocks.FrmTransferBranches), GetType(Inventory_Stocks.FrmEditAdjustment), GetType(Inventory_Stocks.FrmAllMovementItems),
            GetType(Inventory_Stocks.FrmAllMovementItemsBranches), GetType(Inventory_Stocks.FrmMovementItems), GetType(Inventory_Stocks.FrmMovementItemsCustomer),
            GetType(Inventory_Stocks.FrmMovementItemsProvider), GetType(Inventory_Stocks.FrmMovementItemsCustomerOrProvider), GetType(Inventory_Stocks.FrmMovementItemsOnly),
            GetType(Inventory_Stocks.FrmEditMovementItems), GetType(Inventory_Stocks.FrmInderxOfItems), GetType(Inventory_Stocks.FrmInderxOfItemsSum), GetType(Inventory_Stocks.FrmProfitItemsSum),
            GetType(Inventory_Stocks.FrmProfitItemsSumBranches), GetType(Inventory_Stocks.FrmItemExpiredDate), GetType(Inventory_Stocks.FrmItemStagnant),
            GetType(Inventory_Stocks.FrmItemRequierdQuantitySales), GetType(Inventory_Stocks.FrmReportItemsExport), GetType(Inventory_Stocks.FrmReportJoinItems),
            GetType(Inventory_Stocks.FrmStockInventory), GetType(Inventory_Stocks.FrmReportOfTransferBranches), GetType(Inventory_Stocks.FrmReportOfReceiveBranches),
            GetType(Inventory_Stocks.FrmEditPriceItems), GetType(Inventory_Stocks.FrmMantenPriceItems), GetType(Inventory_Stocks.FrmManCostPriceItems)}},
        {"Purchases", {GetType(Purchases.FrmPurchaseInvoices), GetType(Purchases.FrmReturnPurchasesInvoices), GetType(Purchases.FrmItemRequierdQuantity),
            GetType(Purchases.FrmMovementsPurchaseInvoice), GetType(Purchases.FrmMovementsPurchaseInvoiceClass), GetType(Purchases.FrmPricePurchaseItems),
            GetType(Purchases.FrmReportOfPurchase_SalesInvoices), GetType(Purchases.FrmReportOfPurchase_SalesInvoices_Details)}},
        {"Sales", {GetType(PointOfSales.FrmSalesInvoices), GetType(PointOfSales.FrmSalesInvoicesCashier), GetType(PointOfSales.FrmSalesInvoicesCashierDisplay),
            GetType(PointOfSales.FrmReturnSalesInvoices), GetType(PointOfSales.FrmReturnSalesInvoicesCashier), GetType(PointOfSales.FrmQuotations),
            GetType(PointOfSales.FrmInvoiceJobOrder), GetType(PointOfSales.FrmReturnInvoiceJobOrder), GetType(PointOfSales.FrmReceiptSalesInvoices),
            GetType(PointOfSales.FrmSpecialOffers), GetType(PointOfSales.FrmEditPaymentSalesInovice)}},
        {"Sales reports", {GetType(PointOfSales.FrmReportOfSalesInvoices), GetType(PointOfSales.FrmReportOfReturnSalesInvoices), GetType(PointOfSales.FrmReportOfSalesInvoicesComission),
            GetType(PointOfSales.FrmReportOfSalesInvoicesDetailsPayment), GetType(PointOfSales.FrmReportOfSalesInvoicesPayment),
            GetType(PointOfSales.FrmReportOfSalesInvoicesProfit), GetType(PointOfSales.FrmReportOfSalesInvoicesTotalPayment),
            GetType(PointOfSales.FrmReportOfSalesInvoicesTotalPaymentBranches), GetType(PointOfSales.FrmReportOfQuotation),
            GetType(PointOfSales.FrmReportOfBookingCustomer), GetType(PointOfSales.FrmReportOfBookingCustomerBranchs), GetType(PointOfSales.FrmReportOfBookingQuntitys),
            GetType(PointOfSales.FrmReportOfBookingReturnCustomer), GetType(PointOfSales.FrmReportOfDeliverySalesInvoices),
            GetType(PointOfSales.FrmReportOfDeliveryQuntirys), GetType(PointOfSales.FrmReportOfDueDateCustomer), GetType(PointOfSales.FrmReportCreditCard),
            GetType(PointOfSales.FrmReportOfInventoryCash), GetType(PointOfSales.FrmReportOfInventoryCashDetails), GetType(PointOfSales.FrmReportOfCustomerPoint),
            GetType(PointOfSales.FrmReportOfSpecailOffer), GetType(PointOfSales.FrmAccountSalesmanBalance), GetType(PointOfSales.FrmCommissarySalesmanSales),
            GetType(PointOfSales.FrmMovementSalesman), GetType(PointOfSales.FrmMovementsSalesInvoice), GetType(PointOfSales.FrmMovementsSalesInvoiceClasses),
            GetType(PointOfSales.FrmMovementsSalesInvoiceProfit), GetType(PointOfSales.FrmPriceSalesItems), GetType(PointOfSales.FrmShowItemModeNo)}},
        {"Settings", {GetType(FrmChangeBackGround), GetType(FrmDiscountCards), GetType(FrmDisplayCustomer), GetType(FrmSettingEmail)}}
    }

    ''' <summary>
    ''' StartSession runs first, so every part's module holds the session values before any menu
    ''' item can create a job form.
    ''' </summary>
    Public Sub New()
        StartSession()
        Text = "ERP"
        IsMdiContainer = True
        ' Setting Bounds before maximising makes a restored window fill the primary screen's
        ' working area.
        Bounds = Screen.PrimaryScreen.WorkingArea
        WindowState = FormWindowState.Maximized
        For Each Part In Jobs
            Dim Menu As New ToolStripMenuItem(Part.Key)
            For Each T As Type In Part.Value
                ' FormType is declared inside the loop, so each menu lambda captures its own type.
                ' The caption drops the first three characters, "Frm", and puts a space wherever a
                ' lowercase letter is followed by a capital: FrmReportOfPurchase_SalesInvoices
                ' becomes "Report Of Purchase_Sales Invoices", since neither side of the
                ' underscore is a lowercase-to-capital pair.
                Dim FormType As Type = T, Caption As String = System.Text.RegularExpressions.Regex.Replace(T.Name.Substring(3), "(?<=[a-z])(?=[A-Z])", " ")
                If FormType Is GetType(Inventory_Stocks.FrmEditAdjustment) Then
                    ' The adjustment form is told its kind, increase or decrease, before it shows.
                    Menu.DropDownItems.Add(Caption & " (increase)", Nothing, Sub() OpenJob(FormType, "0"))
                    ' Both items open the same form type; only the Kind text, "0" or "1", differs,
                    ' and OpenJob hands it on to GetTypeAddj.
                    Menu.DropDownItems.Add(Caption & " (decrease)", Nothing, Sub() OpenJob(FormType, "1"))
                Else
                    ' Every other job opens with Kind left as Nothing, so OpenJob skips the
                    ' FrmEditAdjustment cast.
                    Menu.DropDownItems.Add(Caption, Nothing, Sub() OpenJob(FormType))
                End If
            Next
            MainMenu.Items.Add(Menu)
        Next
        ' Any exception while reading the chosen picture, whether a setting, a file or image data,
        ' falls through to the built-in picture.
        Try
            ' The background chosen in FrmChangeBackGround; its Default is the program's own picture.
            Dim Clsmain As New Classes.ClsClasses
            ' A copy, so that the picture's file in Images is not held open and can be picked again.
            Using Img As Image = Image.FromFile(Clsmain.GetRegValue(Clsmain.GetApplicationName, "BG"))
                BackgroundImage = New Bitmap(Img)
            End Using
        Catch Ex As Exception
            ' Fallback picture used whenever the saved background cannot be loaded.
            BackgroundImage = My.Resources.BgroundIn
        End Try
        ' The menu is added last, after the constructor sets up the window, and MenuStrip docks at
        ' the top by default.
        MainMenuStrip = MainMenu
        Controls.Add(MainMenu)
    End Sub

    ''' <summary>Opens a job form as a child of this window.</summary>
    Friend Function OpenJob(ByVal FormType As Type, Optional ByVal Kind As String = Nothing) As Form
        ' A new instance is created on every click, so choosing an item twice opens two windows.
        ' The type needs a public parameterless constructor and must be a Form, or the CType
        ' fails.
        Dim F As Form = CType(Activator.CreateInstance(FormType), Form)
        ' The cast fits only FrmEditAdjustment, so a non-Nothing Kind may come only with that
        ' type, as the constructor does; the second argument is passed as an empty string.
        If Kind IsNot Nothing Then CType(F, Inventory_Stocks.FrmEditAdjustment).GetTypeAddj(Kind, "")
        ' MdiParent is set before Show, so the form opens inside this window rather than as a
        ' separate top-level window.
        F.MdiParent = Me
        F.Show()
        Return F
    End Function

    ''' <summary>
    ''' Reads the connection and the session from the settings file and hands them to every part.
    ''' </summary>
    Friend Shared Sub StartSession()
        ' Opens the .config file of the assembly at this location and reads its appSettings.
        Dim Settings As KeyValueConfigurationCollection = ConfigurationManager.OpenExeConfiguration(GetType(FrmPrintes).Assembly.Location).AppSettings.Settings
        ' The settings indexer gives Nothing for an absent key, which makes .Value throw, so every
        ' key read below must be present in the file.
        Dim S As Func(Of String, String) = Function(Key) Settings(Key).Value
        ' Val reads the leading number and CInt rounds to even: "12abc" gives 12, "abc" or ""
        ' gives 0, "2.5" gives 2 and "3.5" gives 4.
        Dim Pos As Func(Of String, Integer) = Function(Key) CInt(Val(S(Key)))
        ' Server and Port join into SQL Server's host,port form: Server "srv" and Port "1433" give
        ' "Data Source=srv,1433". Each value is inserted as it is, with no quoting.
        Dim ConString As String = "Data Source=" & S("Server") & "," & S("Port") & ";Initial Catalog=" & S("Database") &
            ";User ID=" & S("User") & ";Password=" & S("Password") & ";"
        Dim UserID As String = S("UserID"), Branch As String = S("BranchID"), Financial As String = S("FinancialID")
        ' CBool accepts "True", "False" or numeric text ("0" is False, any other number is True);
        ' any other text throws InvalidCastException.
        Dim FYear As Boolean = CBool(S("FYear")), Language As String = S("Language")
        Dim Clsmain As New Classes.ClsClasses
        ' ClsClasses receives FYear as the settings text, while the part modules below receive the
        ' converted Boolean.
        Clsmain.Setvalues(ConString, UserID, Branch, Financial, S("FYear"), Language, S("BeginDate"), S("EndDate"))
        Classes.ModClasses.SmsMobiley = S("SmsMobiley") : Classes.ModClasses.SmsResalty = S("SmsResalty") : Classes.ModClasses.Sms4Jawaly = S("Sms4Jawaly")
        Classes.ModClasses.SmsMshastra = S("SmsMshastra")
        ' Each part keeps its own copy of the session values, and they are not identical: only
        ' Accounting and Purchases get the begin and end dates, and ModSetting gets no FYear. A
        ' new session value must be set here for every module that reads it.
        Accounting.ModAccounting.SqlConstring = ConString : Accounting.ModAccounting.UserLoginID = UserID : Accounting.ModAccounting.BranchID = Branch
        Accounting.ModAccounting.FinancialID = Financial : Accounting.ModAccounting.FYear = FYear : Accounting.ModAccounting.currentLanguage = Language
        Accounting.ModAccounting.BGINDATE = S("BeginDate") : Accounting.ModAccounting.ENDDATE = S("EndDate")
        ' The server of the yearly databases, signed in to with the settings' user and password (AppTyp 1).
        Accounting.ModAccounting.DbPath = S("Server") & "," & S("Port") : Accounting.ModAccounting.DBName = S("Database") : Accounting.ModAccounting.AppTyp = 1
        Accounting.ModAccounting.UserIdRemote = S("User") : Accounting.ModAccounting.UserPasswordRemote = S("Password")
        Accounting.ModAccounting.SalesmanPosID = Pos("SalesmanPosID") : Accounting.ModAccounting.CostCenterPosID = Pos("CostCenterPosID")
        BasicData.ModBaiscData.SqlConstring = ConString : BasicData.ModBaiscData.UserLoginID = UserID : BasicData.ModBaiscData.BranchID = Branch
        BasicData.ModBaiscData.FinancialID = Financial : BasicData.ModBaiscData.FYear = FYear : BasicData.ModBaiscData.currentLanguage = Language
        BasicData.ModBaiscData.WarehousePosID = Pos("WarehousePosID")
        Inventory_Stocks.ModInventory.SqlConstring = ConString : Inventory_Stocks.ModInventory.UserLoginID = UserID : Inventory_Stocks.ModInventory.BranchID = Branch
        Inventory_Stocks.ModInventory.FinancialID = Financial : Inventory_Stocks.ModInventory.FYear = FYear : Inventory_Stocks.ModInventory.currentLanguage = Language
        Inventory_Stocks.ModInventory.SalesmanPosID = Pos("SalesmanPosID") : Inventory_Stocks.ModInventory.CostCenterPosID = Pos("CostCenterPosID") : Inventory_Stocks.ModInventory.WarehousePosID = Pos("WarehousePosID")
        ' Only the Inventory part receives the source branch and source warehouse positions.
        Inventory_Stocks.ModInventory.BranchFromPosID = Pos("BranchFromPosID") : Inventory_Stocks.ModInventory.WarehouseFromPosID = Pos("WarehouseFromPosID")
        Purchases.ModPurchasesvb.SqlConstring = ConString : Purchases.ModPurchasesvb.UserLoginID = UserID : Purchases.ModPurchasesvb.BranchID = Branch
        Purchases.ModPurchasesvb.FinancialID = Financial : Purchases.ModPurchasesvb.FYear = FYear : Purchases.ModPurchasesvb.currentLanguage = Language
        Purchases.ModPurchasesvb.BGINDATE = S("BeginDate") : Purchases.ModPurchasesvb.ENDDATE = S("EndDate")
        ' These are the three values that ModPurchasesvb leaves free at 0 when the settings give
        ' no number.
        Purchases.ModPurchasesvb.CostCenterPosID = Pos("CostCenterPosID") : Purchases.ModPurchasesvb.WarehousePosID = Pos("WarehousePosID") : Purchases.ModPurchasesvb.CashierPosID = Pos("CashierPosID")
        PointOfSales.ModPointOfSales.SqlConstring = ConString : PointOfSales.ModPointOfSales.UserLoginID = UserID : PointOfSales.ModPointOfSales.BranchID = Branch
        PointOfSales.ModPointOfSales.FinancialID = Financial : PointOfSales.ModPointOfSales.FYear = FYear : PointOfSales.ModPointOfSales.currentLanguage = Language
        PointOfSales.ModPointOfSales.SalesmanPosID = Pos("SalesmanPosID") : PointOfSales.ModPointOfSales.CostCenterPosID = Pos("CostCenterPosID")
        PointOfSales.ModPointOfSales.WarehousePosID = Pos("WarehousePosID") : PointOfSales.ModPointOfSales.CashierPosID = Pos("CashierPosID")
        ModSetting.SqlConstring = ConString : ModSetting.UserLoginID = UserID : ModSetting.BranchID = Branch
        ModSetting.FinancialID = Financial : ModSetting.currentLanguage = Language
        ' The Reports part receives only the connection string.
        Reports.ModReports.SqlConstring = ConString
    End Sub
End Class
