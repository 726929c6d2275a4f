-- Start data: one company, branch, warehouse, financial year 2026, user admin (password admin) with every permission, settings rows, a small chart of accounts, one customer, one supplier, three items. No invoices.
SET NAMES utf8mb4 COLLATE utf8mb4_unicode_ci;
INSERT INTO CompanyInformation(CompanyCode,CINameArb,CINameEng,CIAddressArb,CIAddressEng,Phone,Fax,Emails,PBox,CIVATNo,CityID,CountryID) VALUES(1,'الشركة','Company','الرياض','Riyadh','0110000000','0110000001','info@example.com','1000','300000000000003',1,1);
INSERT INTO Country(CountryID,CConNameArb,CConNameEng) VALUES(1,'السعودية','Saudi Arabia');
INSERT INTO Cities(CityID,CityNameArb,CityNameEng,CountryID) VALUES(1,'الرياض','Riyadh',1);
INSERT INTO BranchsAndWarehouse(BWCode,BwCodeID,BWAccID,BWBrWaName,BWBrWaNameEng,BWType,BWPhone,BWFax,BWVatNo) VALUES(1,'1','110401','الفرع الرئيسي','Main Branch',0,'0110000000','0110000001',''),(2,'1','110301','المستودع الرئيسي','Main Warehouse',1,'','','');
INSERT INTO BaracnhAndWarehouseReleted(BranchID,WarehouseID) VALUES(1,2);
INSERT INTO FinancialYear(FinancialID,FYName,BeginingFYGr,EndingFYGr,DateEditSales) VALUES(1,'2026','2026/01/01','2026/12/31','9999/12/31');
INSERT INTO UsersData(UserID,UserName,TypeUser,Password,DiscountCash,DiscountCredit) VALUES(1,'admin','0','admin',100,100);
INSERT INTO UserDataPermission(UserID,BranchID,PermssisonString,PermssisonStringAcc,UserGroupID,CashierID,SalesmanID,CostCenterID,WareHouseID,BranchFromID,WarehouseFromID) VALUES(1,1,REPEAT('1',1000),'',1,0,1,4,2,1,2);
INSERT INTO SettingSystem(PriceDeci,QtyDeci,TypeCalendarNo,PerSalesTax,DayNoEditInvoice) VALUES('0.00','0.00',0,15,30);
INSERT INTO SettingSystemHR(OpenPeriodOne) VALUES(0);
INSERT INTO SettingColor(ID,NameColor) VALUES(1,'WhiteSmoke'),(2,'WhiteSmoke'),(3,'WhiteSmoke'),(4,'WhiteSmoke'),(5,'WhiteSmoke'),(6,'WhiteSmoke'),(7,'WhiteSmoke');
INSERT INTO SMSSettings(TypeID,UserName,Password,SenderName) VALUES(0,'','','');
INSERT INTO MainDataDefault(MDDCode,MDDFrmValue,MDDValueNo,MDDName,MDDNameEng) VALUES(1,2,1,'الميزانية العمومية','Balance Sheet'),(2,2,2,'قائمة الدخل','Income Statement'),(3,10,1,'مدى','Mada'),(4,10,2,'فيزا','Visa'),(6,13,1,'صندوق','Fund');
INSERT INTO Currency(CurrencyID,CurrencyCode,CurrencyCodeEng,CurrencyName,CurrencyNameEng,CurrencyPart,CurrencyPartEng,LocalOrForiegn,TransferRateGeneral) VALUES(1,'ر.س','SAR','ريال','Riyal','هللة','Halala',0,1);
INSERT INTO TreeAccount(AccID,AccName,AccNameEng,MainAccountNo,MainOrSub,LevelAccount,MainFinalAccount,JoinCostCenter,TypeCash) VALUES
('1','الأصول','Assets','0',0,1,1,'True',0),('11','الأصول المتداولة','Current Assets','1',0,2,1,'True',0),('1101','الصندوق','Cash','11',1,3,1,'True',1),
('1102','العملاء','Customers','11',0,3,1,'True',0),('110201','عميل نقدي','Cash Customer','1102',1,4,1,'True',0),('1103','المخزون','Inventory','11',0,3,1,'True',0),('110301','المستودع الرئيسي','Main Warehouse','1103',1,4,1,'True',0),
('1104','الفروع','Branches','11',0,3,1,'True',0),('110401','الفرع الرئيسي','Main Branch','1104',1,4,1,'True',0),
('2','الخصوم','Liabilities','0',0,1,1,'False',0),('21','الموردون','Suppliers','2',0,2,1,'False',0),('2101','مورد عام','General Supplier','21',1,3,1,'False',0),
('22','ضريبة القيمة المضافة','VAT','2',1,2,1,'False',0),('3','حقوق الملكية','Equity','0',0,1,1,'False',0),('31','رأس المال','Capital','3',1,2,1,'False',0),
('4','الإيرادات','Revenues','0',0,1,2,'False',0),('41','المبيعات','Sales','4',1,2,2,'False',0),
('5','المصروفات','Expenses','0',0,1,2,'True',0),('51','المشتريات','Purchases','5',1,2,2,'True',0),('52','تكلفة المبيعات','Cost of Sales','5',1,2,2,'True',0);
INSERT INTO AccountBalance(AccID,FinancialID,BranchID,MainAccountNo) SELECT AccID,1,1,MainAccountNo FROM TreeAccount;
INSERT INTO MainAccPurExp(AccPurchasesID) VALUES('51');
INSERT INTO MainData(MDCode,MDCodeID,MBranchID,MName,MNameEng,MFrmValue,MAccID) VALUES(1,1,1,'الصندوق الرئيسي','Main Fund',0,1101),(2,1,1,'حبة','Piece',1,0),(3,1,1,'عام','General',2,0),
(4,1,1,'مركز التكلفة الرئيسي','Main Cost Center',5,0),(5,1,1,'شركة عامة','General Company',6,0),(6,1,1,'فئة عامة','General Class',17,0),(7,1,1,'عملاء عامون','General Customers',7,0),(8,1,1,'موردون عامون','General Suppliers',20,0);
INSERT INTO SalesManInfo(SalesManCode,SalName,SalNameEng,BranchID,AccID,SalType,HisWarhouse) VALUES(1,'مندوب','Salesman',1,'',0,0);
INSERT INTO ProviderCustomers(ProviderCustomerID,ProviderCustomerCode,BranchID,PCName,PCNameEng,AccID,FrmValueCust,CityID,CountryID,GroupNo,SalemanID,Taxable,BarcodeNo) VALUES
(1,1,1,'عميل نقدي','Cash Customer','110201',0,1,1,7,1,'True',1),(2,1,1,'مورد عام','General Supplier','2101',1,1,1,8,0,'True',2);
INSERT INTO Items(ItemID,ItemName,ItemNameEng,MDCodeGroup,MDCodeGroup1,MDCodeGroup2,MDCodeUnit,AmountVan,StatsTax,TypeItems,StatsItems) VALUES
('1','صنف أول','Item One',3,5,6,2,15,1,0,0),('2','صنف ثاني','Item Two',3,5,6,2,15,1,0,0),('3','صنف ثالث','Item Three',3,5,6,2,15,1,0,0);
INSERT INTO UnitsItems(BranchID,ItemID,UnitID,Qty,UnitBarcode,UnitDefaut,UnitPriceCostOpen,UnitPriceCost,UnitPriceAverage,UnitSalesPrice,UnitMinSalesPrice,UnitWholePrice)
SELECT 1,ItemID,2,1,CONCAT('100',ItemID),'True',ItemID*5,ItemID*5,ItemID*5,ItemID*10,ItemID*8,ItemID*9 FROM Items;
INSERT INTO Quantity(ItemID,BranchID,WareHouseID,BatchNo,QuantityIn,QuantityAv) SELECT ItemID,1,2,'',100,100 FROM Items;
-- Posting accounts (SettType 0, by setting number): sales, purchases, their returns, transfers, stock, cost, tax.
INSERT INTO SettingAccount(SettType,SettNo,AccID) VALUES(0,0,'41'),(0,1,'41'),(0,2,'51'),(0,3,'51'),(0,4,'41'),(0,5,'41'),(0,6,'51'),(0,7,'51'),
(0,8,'41'),(0,9,'110401'),(0,10,'110401'),(0,11,'110301'),(0,12,'52'),(0,15,'52'),(0,24,'52'),(0,32,'22'),(0,33,'22');
-- The barcode label layout the barcode forms start from (sizes in label units of 50 pixels).
INSERT INTO SettingBarcode(Alignment,RotItems,SizeW,SizeH,SizeW1,SizeH1,BarPosX,BarPosY,ItemIDPosX,ItemIDPosY,HPosX,HPosY,FPosX,FPosY,PricePosX,PricePosY,OtherPosX,OtherPosY,ExpirPosX,ExpirPosY,WeiPosX,WeiPosY,
ShowItemsNo,ShowItemName,ShowText,ShowPrice,ShowOtherData,ShowExpireDate,ShowWeight,ShowCurrency,LabLocation)
VALUES('1','RotateNoneFlipNone','4','1','5','2','25','48','5','0','5','24','135','0','135','24','5','100','60','100','100','100','True','True','True','True','False','False','False','False',0);
