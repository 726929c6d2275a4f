' Posts an accounting entry for a saved document once the accounts that entry needs are found to
' be set. ValdationPostDoc takes a document type code Frm and refreshes the matching settings. It
' loads the document's rows into the shared table Tb1, and for some types also warehouse totals
' into TbW and production expenses into Tb2. It then picks the debit and credit accounts from the
' settings arrays, from lookups or from the document row. A missing account shows a message and
' returns False; otherwise Tb1, the net amount and the accounts go to SAVERECORD. The adapters and
' tables are reused across calls, so each load clears and refills them before the posting step
' reads them.
Imports System.Data.SqlClient
Imports MessagingToolkit.QRCode.Codec
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class ClsClasses


    ''' <summary>
    ''' Frm is a String, so each comparison with a number converts it to a number first. The result
    ''' starts as True and turns False only when an account check fails. InvoiceID keys the load
    ''' query, but the document number handed to SAVERECORD is read back from a column of the loaded
    ''' row. Net is passed to SAVERECORD unchanged.
    ''' </summary>
    Public Function ValdationPostDoc(ByVal Frm As String, ByVal InvoiceID As String, ByVal Net As String) As Boolean
        ' Settings must be refreshed before objSettAcc or objSettAccHR are read below. For
        ' example, "12" falls in 1..49 and reloads GetAllSetting, and "104" falls in 101..149 and
        ' reloads GetAllSettingHR. Codes outside both ranges read whatever settings were loaded
        ' last.
        If Frm > 0 And Frm < 50 Then
            GetAllSetting()
        ElseIf Frm > 100 And Frm < 150 Then
            GetAllSettingHR()
        End If
        ' The account checks below treat "0" as an unset account, so both names start at that
        ' value until a branch assigns them.
        Dim AcCredit As String = "0"
        Dim AcDepit As String = "0"
        ' Set before any load, so a document that returns no rows leaves through an early Exit
        ' Function with True and no posting and no message.
        ValdationPostDoc = True
        ' Sales, purchase, return and stock types 1..13 read the invoice header, plus the customer
        ' branch name from a subquery.
        If Frm >= 1 And Frm <= 13 Then
            ' The subquery matches CustomersBranch.ID against the invoice's QutationID, and isnull
            ' turns a missing branch into an empty string. Unlike the warehouse query below, this
            ' load is not filtered by BranchID.
            Ad1 = New SqlClient.SqlDataAdapter("Select *,isnull((Select PCName from CustomersBranch where ID=ViewAllInvoice.QutationID),'') as CustomersBranch from ViewAllInvoice where  InvoiceCode=@InvoiceID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            ' The command builder generates insert, update and delete commands from the select, so
            ' a later Update on Ad1 can write Tb1 back.
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            ' Clear removes rows only. Columns left by an earlier Fill from another view stay, and
            ' Fill adds any new ones.
            Tb1.Clear()
            Ad1.Fill(Tb1)
            ' No header row means nothing to post, and the function returns True.
            If Tb1.Rows.Count = 0 Then Exit Function
            ' The per-warehouse totals in TbW are loaded only when setting 24 is not "0". When it
            ' is "0", TbW keeps whatever rows it held before.
            If GetSetting(24) <> "0" Then
                ' For types 9 and 10 the grouping account is SalesmanAccID when HisWarhouse is 1,
                ' and BWAccID otherwise. HisWarhouse and SalesmanAccID are added to the Group By
                ' so the Case expression is valid.
                If Frm = 9 Or Frm = 10 Then
                    ' Net is the pre-tax amount, and NetCost is cost times quantity including
                    ' bonus units. For example, lines with CostPrice 2, Quantity 3, QuantityBouns
                    ' 1 and CostPrice 5, Quantity 2, QuantityBouns 0 give 2*4 + 5*2 = 18. Both are
                    ' rounded to three decimals per group.
                    AdW = New SqlClient.SqlDataAdapter("Select Case When HisWarhouse=1 then SalesmanAccID else BWAccID End As BWAccID,Round(Sum(NetDetails-TaxDetails),3) as Net,Round(Sum(CostPrice * (Quantity + QuantityBouns)),3) as NetCost from ViewAllInvoice_InvoiceDetails where  InvoiceCode=@InvoiceID and BranchID=@BranchID Group By BWAccID,BranchID,FrmValue,SalesmanAccID,HisWarhouse", SqlConstring)
                Else
                    ' Other invoice types always group by the detail's own BWAccID, one row per
                    ' warehouse account.
                    AdW = New SqlClient.SqlDataAdapter("Select BWAccID,Round(Sum(NetDetails-TaxDetails),3) as Net,Round(Sum(CostPrice * (Quantity + QuantityBouns)),3) as NetCost from ViewAllInvoice_InvoiceDetails where  InvoiceCode=@InvoiceID and BranchID=@BranchID Group By BWAccID,BranchID,FrmValue", SqlConstring)
                End If
                AdW.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
                ' The totals are limited to the current BranchID, even though the header load
                ' above is not.
                AdW.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
                cmdW = New SqlClient.SqlCommandBuilder(AdW)
                TbW.Clear()
                AdW.Fill(TbW)
            End If
        ElseIf Frm = 14 Or Frm = 15 Or Frm = 17 Or Frm = 37 Then
            ' Voucher types read every detail row of the voucher by its VoucherID, while the
            ' posting step passes VoucherCode as the document number.
            Ad1 = New SqlClient.SqlDataAdapter("Select * from ViewAllVouchers_VouchersDetails where VoucherID =@InvoiceID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
            If Tb1.Rows.Count = 0 Then Exit Function
        ElseIf Frm = 16 Then
            ' A movement entry is keyed by MoveID, and MoveCode is later passed as the document
            ' number.
            Ad1 = New SqlClient.SqlDataAdapter("Select * from ViewMovementsEntry where MoveID =@InvoiceID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
            If Tb1.Rows.Count = 0 Then Exit Function
        ElseIf Frm = 18 Or Frm = 19 Then
            ' Expense invoices are filtered by both invoice code and the current BranchID.
            Ad1 = New SqlClient.SqlDataAdapter("Select * from View_ExpenssInvoice where InvoiceCode =@InvoiceID and BranchID=@BranchID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            Ad1.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
            If Tb1.Rows.Count = 0 Then Exit Function
        ElseIf Frm = 21 Then
            ' Depreciation reads the rows of one asset number in the current branch.
            Ad1 = New SqlClient.SqlDataAdapter("Select * from View_FexidAssetsDepration where AssetNos =@InvoiceID and BranchID=@BranchID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            Ad1.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
            If Tb1.Rows.Count = 0 Then Exit Function
        ElseIf Frm = 22 Then
            ' This asset load is keyed by AssetCode, and the same code is passed to SAVERECORD.
            Ad1 = New SqlClient.SqlDataAdapter("Select * from View_FexidAsstes where AssetCode =@InvoiceID and BranchID=@BranchID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            Ad1.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
            If Tb1.Rows.Count = 0 Then Exit Function
        ElseIf Frm >= 23 And Frm <= 28 Then
            ' Production types 23..28 read the invoice header without the customer branch
            ' subquery.
            Ad1 = New SqlClient.SqlDataAdapter("Select  * from ViewAllInvoice where  InvoiceCode=@InvoiceID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
            If Tb1.Rows.Count = 0 Then Exit Function
            ' VB's And evaluates both sides, so GetSetting(24) is called here even when Frm is 25,
            ' 26 or 27, which never load TbW.
            If GetSetting(24) <> "0" And (Frm = 23 Or Frm = 24 Or Frm = 28) Then
                If Frm = 23 Then
                    ' Type 23 totals only the lines whose ProductItem is not '0', and type 24
                    ' below totals only the lines where it is '0'. NetLoss sums OtherPrice.
                    AdW = New SqlClient.SqlDataAdapter("Select BWAccID,Round(Sum(TotalDetails),3) as Net,Round(Sum(OtherPrice),3) as NetLoss,Round(Sum(NetDetails),3) as NetCost from ViewAllInvoice_InvoiceDetails where  InvoiceCode=@InvoiceID and ProductItem<>'0' Group By BWAccID,BranchID", SqlConstring)
                    ' These production totals are not filtered by BranchID, although BranchID
                    ' appears in the Group By.
                    AdW.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
                ElseIf Frm = 24 Then
                    AdW = New SqlClient.SqlDataAdapter("Select BWAccID,Round(Sum(TotalDetails),3) as Net,Round(Sum(OtherPrice),3) as NetLoss,Round(Sum(NetDetails),3) as NetCost from ViewAllInvoice_InvoiceDetails where  InvoiceCode=@InvoiceID and ProductItem='0'  Group By BWAccID,BranchID", SqlConstring)
                    AdW.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
                ElseIf Frm = 28 Then
                    ' Type 28 takes Net from quantity times price rather than TotalDetails, one
                    ' row per warehouse and ProductItem. For example, Quantity 3, QuantityBouns 1
                    ' and Price 2.5 give (3+1)*2.5 = 10.
                    AdW = New SqlClient.SqlDataAdapter("Select BWAccID,Round(Sum((Quantity+QuantityBouns)*(Price)),3) as Net,Round(Sum(OtherPrice),3) as NetLoss,Round(Sum(NetDetails),3) as NetCost,ProductItem from ViewAllInvoice_InvoiceDetails where  InvoiceCode=@InvoiceID  Group By BWAccID,BranchID,ProductItem", SqlConstring)
                    AdW.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
                End If
                cmdW = New SqlClient.SqlCommandBuilder(AdW)
                TbW.Clear()
                AdW.Fill(TbW)
            End If
            ' Types 23 and 28 also load the production expenses into Tb2. FrmValue is matched
            ' against Frm itself, so each type gets only its own expense rows.
            If Frm = 23 Or Frm = 28 Then
                Ad2 = New SqlClient.SqlDataAdapter("Select * from View_ExpensesInvoiceProduction where BranchID=@BranchID and InvoiceCode=@InvoiceID and FrmValue=@Frm", SqlConstring)
                Ad2.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
                Ad2.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
                Ad2.SelectCommand.Parameters.AddWithValue("@Frm", Frm)
                cmd2 = New SqlClient.SqlCommandBuilder(Ad2)
                Tb2.Clear()
                Ad2.Fill(Tb2)
            End If
        ElseIf Frm = 30 Or Frm = 31 Then
            ' Booking types 30 and 31 read the same invoice header view as the production types.
            Ad1 = New SqlClient.SqlDataAdapter("Select * from ViewAllInvoice where  InvoiceCode=@InvoiceID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
            If Tb1.Rows.Count = 0 Then Exit Function
        ElseIf Frm = 101 Then
            ' HR types load a single record by ID from the view that matches the type: loans,
            ' payroll, settlement, custody, bonus or tickets.
            Ad1 = New SqlClient.SqlDataAdapter("Select * from ViewLoans where ID =@InvoiceID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
        ElseIf Frm = 102 Or Frm = 103 Then
            ' Types 102 and 103 share one payroll load and differ only in which account is
            ' credited below.
            Ad1 = New SqlClient.SqlDataAdapter("Select * from ViewPayroll where PayRollID =@InvoiceID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
        ElseIf Frm = 104 Then
            Ad1 = New SqlClient.SqlDataAdapter("Select * from ViewSettlement where SettID =@InvoiceID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
        ElseIf Frm = 105 Then
            Ad1 = New SqlClient.SqlDataAdapter("Select * from ViewOhda where ID =@InvoiceID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
        ElseIf Frm = 106 Then
            Ad1 = New SqlClient.SqlDataAdapter("Select * from ViewBouns where ID =@InvoiceID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
        ElseIf Frm = 107 Then
            Ad1 = New SqlClient.SqlDataAdapter("Select * from ViewTickets where ID =@InvoiceID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
        End If

        ' From here each type chooses its two accounts, checks them, and then calls SAVERECORD.
        ' The date is today formatted as yyyy/MM/dd, where '/' is written as the current culture's
        ' date separator. The second argument is a mode number that differs by type family: 1, 2,
        ' 3 or 6.
        If Frm = 1 Or Frm = 2 Then
            AcDepit = objSettAcc(11)
            AcCredit = objSettAcc(12)
            If AcDepit = "0" Or AcCredit = "0" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("FormEditAddSubAccN"), GetMsg("HeaderRepN"))
                Exit Function
            Else
                ' The argument order is date, mode, Tb1, Net, debit account, credit account, Frm,
                ' and the document number read from the row's InvoiceID.
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
            End If
        ElseIf Frm = 3 Or Frm = 4 Then
            AcDepit = objSettAcc(11)
            ' PayType 0 takes the credit account from the invoice's salesman, and any other
            ' PayType takes it from the invoice's own AccID.
            If Tb1.Rows(0).Item("PayType") = 0 Then
                ' GetEnter6 is asked for AccID from SalesManInfo where SalesManCode matches the
                ' invoice and BranchID is the current branch.
                AcCredit = GetEnter6("SalesManInfo", "AccID", "SalesManCode", Tb1.Rows(0).Item("SalesManCode"), "BranchID", BranchID)
                If AcDepit = "0" Or AcCredit = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("SelectAccInventoryN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            Else
                ' Only the debit side is checked on this path, because the credit account comes
                ' straight from the row.
                AcCredit = Tb1.Rows(0).Item("AccID")
                If AcDepit = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("SelectAccInventoryOperN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            End If
        ElseIf Frm = 5 Then
            AcDepit = objSettAcc(9)
            ' The credit account is the BWAccID of the warehouse whose BWCode equals the invoice's
            ' QutationID, with BWType 0.
            AcCredit = GetEnter6("BranchsAndWarehouse", "BWAccID", "BWCode", Tb1.Rows(0).Item("QutationID"), "BWType", 0)
            If AcDepit = "0" Or AcCredit = "0" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("InventoryAccInOutN"), GetMsg("HeaderRepN"))
                Exit Function
            Else
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
            End If
        ElseIf Frm = 6 Then
            ' Type 6 differs from type 5 only in the debit setting, which is index 10 instead of
            ' 9.
            AcDepit = objSettAcc(10)
            AcCredit = GetEnter6("BranchsAndWarehouse", "BWAccID", "BWCode", Tb1.Rows(0).Item("QutationID"), "BWType", 0)
            If AcDepit = "0" Or AcCredit = "0" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("InventoryAccInOutN"), GetMsg("HeaderRepN"))
                Exit Function
            Else
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
            End If
        ElseIf Frm = 7 Then
            ' Type 7 takes both accounts from settings, index 11 as debit and index 15 as credit.
            AcDepit = objSettAcc(11)
            AcCredit = objSettAcc(15)
            If AcDepit = "0" Or AcCredit = "0" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("InveStockAccN"), GetMsg("HeaderRepN"))
                Exit Function
            Else
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
            End If
        ElseIf Frm = 12 Then
            ' Purchase type 12 with PayType 0 credits the cashier's account, and any other PayType
            ' credits the supplier's account.
            If Tb1.Rows(0).Item("PayType") = 0 Then
                AcDepit = objSettAcc(2)
                ' GetEnter8 is asked for MAccID from MainData for the row's CashierID, filtered by
                ' MFrmValue 0 and the current branch.
                AcCredit = GetEnter8("MainData", "MAccID", "MDCode", Tb1.Rows(0).Item("CashierID"), "MFrmValue", 0, "MBranchID", BranchID)
                If AcDepit = "0" Or AcCredit = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("PurchasesCashN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    ' A non-zero TaxAmount also needs the purchase tax account at setting index
                    ' 33. An invoice with no tax posts even when that setting is "0".
                    If Not Val(Tb1.Rows(0).Item("TaxAmount")) = 0 Then
                        If objSettAcc(33) = "0" Then
                            ValdationPostDoc = False
                            System.Windows.Forms.MessageBox.Show(GetMsg("TaxPurchase"), GetMsg("HeaderRepN"))
                            Exit Function
                        End If
                    End If
                    SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            Else
                AcDepit = objSettAcc(3)
                ' Suppliers are looked up with FrmValueCust 1, while sales and booking customers
                ' below use 0.
                AcCredit = GetEnter8("ProviderCustomers", "AccID", "ProviderCustomerID", Tb1.Rows(0).Item("PrCuID"), "FrmValueCust", 1, "BranchID", BranchID)
                If AcDepit = "0" Or AcCredit = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("PurchasesCreditN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    If Not Val(Tb1.Rows(0).Item("TaxAmount")) = 0 Then
                        If objSettAcc(33) = "0" Then
                            ValdationPostDoc = False
                            System.Windows.Forms.MessageBox.Show(GetMsg("TaxPurchase"), GetMsg("HeaderRepN"))
                            Exit Function
                        End If
                    End If
                    SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            End If
        ElseIf Frm = 13 Then
            ' Return type 13 mirrors type 12 with debit settings 6 and 7 in place of 2 and 3, and
            ' the same purchase tax rule.
            If Tb1.Rows(0).Item("PayType") = 0 Then
                AcDepit = objSettAcc(6)
                AcCredit = GetEnter8("MainData", "MAccID", "MDCode", Tb1.Rows(0).Item("CashierID"), "MFrmValue", 0, "MBranchID", BranchID)
                If AcDepit = "0" Or AcCredit = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("RePurchasesCashN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    If Not Val(Tb1.Rows(0).Item("TaxAmount")) = 0 Then
                        If objSettAcc(33) = "0" Then
                            ValdationPostDoc = False
                            System.Windows.Forms.MessageBox.Show(GetMsg("TaxPurchase"), GetMsg("HeaderRepN"))
                            Exit Function
                        End If
                    End If
                    SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            Else
                ' Credit purchase returns take the debit from setting index 7 and the credit from
                ' the supplier's account.
                AcDepit = objSettAcc(7)
                AcCredit = GetEnter8("ProviderCustomers", "AccID", "ProviderCustomerID", Tb1.Rows(0).Item("PrCuID"), "FrmValueCust", 1, "BranchID", BranchID)
                If AcDepit = "0" Or AcCredit = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("RPurchasesCreditN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    If Not Val(Tb1.Rows(0).Item("TaxAmount")) = 0 Then
                        If objSettAcc(33) = "0" Then
                            ValdationPostDoc = False
                            System.Windows.Forms.MessageBox.Show(GetMsg("TaxPurchase"), GetMsg("HeaderRepN"))
                            Exit Function
                        End If
                    End If
                    SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            End If
        ElseIf Frm = 9 Then
            ' Sales type 9 with PayType 0 debits setting 0 and credits the cashier. The credit
            ' path below uses setting 1 and the customer.
            If Tb1.Rows(0).Item("PayType") = 0 Then
                AcDepit = objSettAcc(0)
                AcCredit = GetEnter8("MainData", "MAccID", "MDCode", Tb1.Rows(0).Item("CashierID"), "MFrmValue", 0, "MBranchID", BranchID)
                If AcDepit = "0" Or AcCredit = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("AccCashSalesN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    ' Sales and sales returns check the sales tax account at index 32 rather than
                    ' the purchase tax index 33.
                    If Not Val(Tb1.Rows(0).Item("TaxAmount")) = 0 Then
                        If objSettAcc(32) = "0" Then
                            ValdationPostDoc = False
                            System.Windows.Forms.MessageBox.Show(GetMsg("TaxSales"), GetMsg("HeaderRepN"))
                            Exit Function
                        End If
                    End If
                    ' Only cash sales check PointAmount, which then needs the account at index 39.
                    ' ToString before Val turns a null column into 0, so a missing value skips
                    ' this check.
                    If Not Val(Tb1.Rows(0).Item("PointAmount").ToString) = 0 Then
                        If objSettAcc(39) = "0" Then
                            ValdationPostDoc = False
                            System.Windows.Forms.MessageBox.Show(GetMsg("AccountPoint"), GetMsg("HeaderRepN"))
                            Exit Function
                        End If
                    End If
                    SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            Else
                AcDepit = objSettAcc(1)
                ' The customer's account is found with FrmValueCust 0.
                AcCredit = GetEnter8("ProviderCustomers", "AccID", "ProviderCustomerID", Tb1.Rows(0).Item("PrCuID"), "FrmValueCust", 0, "BranchID", BranchID)
                If AcDepit = "0" Or AcCredit = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("AccCreditSalesN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    If Not Val(Tb1.Rows(0).Item("TaxAmount")) = 0 Then
                        If objSettAcc(32) = "0" Then
                            ValdationPostDoc = False
                            System.Windows.Forms.MessageBox.Show(GetMsg("TaxSales"), GetMsg("HeaderRepN"))
                            Exit Function
                        End If
                    End If
                    SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            End If
        ElseIf Frm = 10 Then
            ' Return type 10 follows type 9 with settings 4 and 5, and it has no points check.
            If Tb1.Rows(0).Item("PayType") = 0 Then
                AcDepit = objSettAcc(4)
                AcCredit = GetEnter8("MainData", "MAccID", "MDCode", Tb1.Rows(0).Item("CashierID"), "MFrmValue", 0, "MBranchID", BranchID)
                If AcDepit = "0" Or AcCredit = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("AccRetCashN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    If Not Val(Tb1.Rows(0).Item("TaxAmount")) = 0 Then
                        If objSettAcc(32) = "0" Then
                            ValdationPostDoc = False
                            System.Windows.Forms.MessageBox.Show(GetMsg("TaxSales"), GetMsg("HeaderRepN"))
                            Exit Function
                        End If
                    End If
                    SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            Else
                ' Credit returns take the debit from setting index 5 and the credit from the
                ' customer's account.
                AcDepit = objSettAcc(5)
                AcCredit = GetEnter8("ProviderCustomers", "AccID", "ProviderCustomerID", Tb1.Rows(0).Item("PrCuID"), "FrmValueCust", 0, "BranchID", BranchID)
                If AcDepit = "0" Or AcCredit = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("AccRetCreditN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    If Not Val(Tb1.Rows(0).Item("TaxAmount")) = 0 Then
                        If objSettAcc(32) = "0" Then
                            ValdationPostDoc = False
                            System.Windows.Forms.MessageBox.Show(GetMsg("TaxSales"), GetMsg("HeaderRepN"))
                            Exit Function
                        End If
                    End If
                    SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            End If
        ElseIf Frm = 14 Or Frm = 15 Or Frm = 17 Or Frm = 37 Then
            ' Voucher, movement and expense types skip every account check and pass fixed account
            ' arguments, 1 and 1 here and 0 and 0 below. The mode is 1.
            SAVERECORD(Format(Now, "yyyy/MM/dd"), 1, Tb1, Net, 1, 1, Frm, Tb1.Rows(0).Item("VoucherCode").ToString)
        ElseIf Frm = 16 Then
            SAVERECORD(Format(Now, "yyyy/MM/dd"), 1, Tb1, Net, 0, 0, Frm, Tb1.Rows(0).Item("MoveCode").ToString)
        ElseIf Frm = 18 Or Frm = 19 Then
            SAVERECORD(Format(Now, "yyyy/MM/dd"), 1, Tb1, Net, 0, 0, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
        ElseIf Frm = 21 Then
            ' Asset accounts are read from the row, and ToString makes a null column "", so an
            ' empty string is what marks a missing account here.
            If Tb1.Rows(0).Item("AccExID").ToString = "" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("SelectAssertAccEx"), GetMsg("HeaderRepN"))
                Exit Function
            End If
            If Tb1.Rows(0).Item("AccDeID").ToString = "" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("SelectAssertAccDe"), GetMsg("HeaderRepN"))
                Exit Function
            End If
            ' Depreciation posts in mode 3 with the expense account AccExID as debit and AccDeID
            ' as credit.
            SAVERECORD(Format(Now, "yyyy/MM/dd"), 3, Tb1, Net, Tb1.Rows(0).Item("AccExID").ToString, Tb1.Rows(0).Item("AccDeID").ToString, Frm, Tb1.Rows(0).Item("AssetNos").ToString)
        ElseIf Frm = 22 Then
            If Tb1.Rows(0).Item("AccExID").ToString = "" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("SelectAssertAccEx"), GetMsg("HeaderRepN"))
                Exit Function
            End If
            If Tb1.Rows(0).Item("AccDeID").ToString = "" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("SelectAssertAccDe"), GetMsg("HeaderRepN"))
                Exit Function
            End If
            ' Asset type 22 also requires AccID, AccCashID and AccProfitID, although only AccExID
            ' and AccDeID are passed as the account arguments. Tb1 is passed along with them.
            If Tb1.Rows(0).Item("AccID").ToString = "" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("SelectAssAcc"), GetMsg("HeaderRepN"))
                Exit Function
            End If
            If Tb1.Rows(0).Item("AccCashID").ToString = "" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("SelectAssertAccCash"), GetMsg("HeaderRepN"))
                Exit Function
            End If
            If Tb1.Rows(0).Item("AccProfitID").ToString = "" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("SelectAssertAccProfit"), GetMsg("HeaderRepN"))
                Exit Function
            End If
            SAVERECORD(Format(Now, "yyyy/MM/dd"), 3, Tb1, Net, Tb1.Rows(0).Item("AccExID").ToString, Tb1.Rows(0).Item("AccDeID").ToString, Frm, Tb1.Rows(0).Item("AssetCode").ToString)
        ElseIf Frm = 23 Then
            ' Type 23 debits setting 28 and credits setting 11. Types 24 and 28 below swap the two
            ' sides.
            AcDepit = objSettAcc(28)
            AcCredit = objSettAcc(11)
            If AcDepit = "0" Or AcCredit = "0" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("InveStockProduction"), GetMsg("HeaderRepN"))
                Exit Function
            Else
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
            End If
        ElseIf Frm = 24 Then
            AcDepit = objSettAcc(11)
            AcCredit = objSettAcc(28)
            If AcDepit = "0" Or AcCredit = "0" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("InveStockProduction"), GetMsg("HeaderRepN"))
                Exit Function
            Else
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
            End If
        ElseIf Frm = 28 Then
            ' Type 28 uses the same accounts and message as type 24.
            AcDepit = objSettAcc(11)
            AcCredit = objSettAcc(28)
            If AcDepit = "0" Or AcCredit = "0" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("InveStockProduction"), GetMsg("HeaderRepN"))
                Exit Function
            Else
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
            End If
        ElseIf Frm = 30 Or Frm = 31 Then
            ' Booking types reverse the pattern used by sales: the looked-up cashier or customer
            ' account is the debit, and setting index 8 is the credit.
            If Tb1.Rows(0).Item("PayType") = 0 Then
                AcDepit = GetEnter8("MainData", "MAccID", "MDCode", Tb1.Rows(0).Item("CashierID"), "MFrmValue", 0, "MBranchID", BranchID)
                AcCredit = objSettAcc(8)
                If AcDepit = "0" Or AcCredit = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("AccCashBooking"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            Else
                ' Credit bookings debit the customer's account, found with FrmValueCust 0.
                AcDepit = GetEnter8("ProviderCustomers", "AccID", "ProviderCustomerID", Tb1.Rows(0).Item("PrCuID"), "FrmValueCust", 0, "BranchID", BranchID)
                AcCredit = objSettAcc(8)
                If AcDepit = "0" Or AcCredit = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("AccCreditBooking"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    SAVERECORD(Format(Now, "yyyy/MM/dd"), 2, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            End If
        ElseIf Frm = 101 Then
            ' Loans take both accounts from the loaded row and post in mode 1, with LoanOrderNo as
            ' the document number.
            AcDepit = Tb1.Rows(0).Item("AccIDL").ToString
            AcCredit = Tb1.Rows(0).Item("AccFundID").ToString
            If AcDepit = "0" Or AcCredit = "0" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("ExpeeFundEmpAcc"), GetMsg("HeaderRepN"))
                Exit Function
            Else
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 1, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("LoanOrderNo").ToString)
            End If
        ElseIf Frm = 103 Or Frm = 102 Then
            ' Payroll always debits HR setting 20. Type 103 credits the row's BankID, and type 102
            ' credits the row's AccIDDe.
            If Frm = 103 Then
                If objSettAccHR(20) = "0" Or Tb1.Rows(0).Item("BankID").ToString = "" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("ExFundSalaEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
            Else
                If objSettAccHR(20) = "0" Or Tb1.Rows(0).Item("AccIDDe").ToString = "" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("ExpeeSalarEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
            End If
            ' The loan account AccIDL is required only when the payroll carries a Loan amount
            ' above zero.
            If Val(Tb1.Rows(0).Item("Loan").ToString) > 0 Then
                If Tb1.Rows(0).Item("AccIDL").ToString = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("ExpeeFundEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
            End If
            ' Absence and deductions are summed. For example, AbesnAmount 50 and TotalDeduction 0
            ' give 50, which is above 0, so HR setting 22 must be set. Two zeros skip the check.
            If Val(Tb1.Rows(0).Item("AbesnAmount").ToString) + Val(Tb1.Rows(0).Item("TotalDeduction").ToString) > 0 Then
                If objSettAccHR(22) = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("AbsenEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
            End If
            ' HR setting 25 is required on every payroll, whatever amounts the row holds.
            If objSettAccHR(25) = "0" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("BounsEmpAcc"), GetMsg("HeaderRepN"))
                Exit Function
            End If
            ' HR setting 29 is needed only when AllowanceLeave is positive.
            If Val(Tb1.Rows(0).Item("AllowanceLeave").ToString) > 0 Then
                If objSettAccHR(29) = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("AllowanceLeave"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
            End If
            ' Payroll posts in mode 6. The credit is the raw row value rather than a string, and
            ' PayRollID is the document number.
            If Frm = 103 Then
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 6, Tb1, Net, objSettAccHR(20), Tb1.Rows(0).Item("BankID"), Frm, Tb1.Rows(0).Item("PayRollID").ToString)
            Else
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 6, Tb1, Net, objSettAccHR(20), Tb1.Rows(0).Item("AccIDDe"), Frm, Tb1.Rows(0).Item("PayRollID").ToString)
            End If
        ElseIf Frm = 104 Then
            ' Settlement needs the row's AccIDE to be set and a non-empty BankID, although the
            ' posting below passes AccIDE and HR setting 26 rather than the bank.
            If Tb1.Rows(0).Item("AccIDE").ToString = "0" Or Tb1.Rows(0).Item("BankID").ToString = "" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("ExFundSalaEmpAcc"), GetMsg("HeaderRepN"))
                Exit Function
            End If
            ' Loan, absence and deduction rules match those for payroll.
            If Val(Tb1.Rows(0).Item("Loan").ToString) > 0 Then
                If Tb1.Rows(0).Item("AccIDL").ToString = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("ExpeeFundEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
            End If
            If Val(Tb1.Rows(0).Item("AbesnAmount").ToString) + Val(Tb1.Rows(0).Item("TotalDeduction").ToString) > 0 Then
                If objSettAccHR(22) = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("AbsenEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
            End If
            ' A positive TickAmount needs the ticket account at HR setting 28.
            If Val(Tb1.Rows(0).Item("TickAmount").ToString) > 0 Then
                If objSettAccHR(28) = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("TravelTicketAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
            End If
            If Val(Tb1.Rows(0).Item("OpenBalance").ToString) > 0 Then
                If Tb1.Rows(0).Item("AccIDE").ToString = "0" Then
                    ValdationPostDoc = False
                    System.Windows.Forms.MessageBox.Show(GetMsg("ExpeeEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
            End If
            ' HR settings 25 and 26 are both required on every settlement. Setting 26 becomes the
            ' debit side.
            If objSettAccHR(25) = "0" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("BounsEmpAcc"), GetMsg("HeaderRepN"))
                Exit Function
            End If
            If objSettAccHR(26) = "0" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("SettlementEmp"), GetMsg("HeaderRepN"))
                Exit Function
            End If
            ' Settlement posts in mode 1, debiting HR setting 26 and crediting the row's AccIDE,
            ' with SettNo as the document number.
            SAVERECORD(Format(Now, "yyyy/MM/dd"), 1, Tb1, Net, objSettAccHR(26), Tb1.Rows(0).Item("AccIDE"), Frm, Tb1.Rows(0).Item("SettNo").ToString)
        ElseIf Frm = 105 Then
            ' Custody entries test for empty strings rather than "0", so an account stored as the
            ' text "0" passes this check.
            AcDepit = Tb1.Rows(0).Item("AccIDO").ToString
            AcCredit = Tb1.Rows(0).Item("AccFundID").ToString
            If AcDepit = "" Or AcCredit = "" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("AhodaEmpAcc"), GetMsg("HeaderRepN"))
                Exit Function
            Else
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 1, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("OhdaOrderNo").ToString)
            End If
        ElseIf Frm = 106 Then
            ' Bonus debits HR setting 25 and credits the row's AccIDDe. The setting is tested for
            ' "0" and the row value for "".
            AcDepit = objSettAccHR(25)
            AcCredit = Tb1.Rows(0).Item("AccIDDe").ToString
            If AcDepit = "0" Or AcCredit = "" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("BounsEmpAcc"), GetMsg("HeaderRepN"))
                Exit Function
            Else
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 1, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("BonusOrderNo").ToString)
            End If
        ElseIf Frm = 107 Then
            ' Tickets follow the bonus pattern with HR setting 28 as the debit and TicOrderNo as
            ' the document number.
            AcDepit = objSettAccHR(28)
            AcCredit = Tb1.Rows(0).Item("AccIDDe").ToString
            If AcDepit = "0" Or AcCredit = "" Then
                ValdationPostDoc = False
                System.Windows.Forms.MessageBox.Show(GetMsg("TravelTicketAcc"), GetMsg("HeaderRepN"))
                Exit Function
            Else
                SAVERECORD(Format(Now, "yyyy/MM/dd"), 1, Tb1, Net, AcDepit, AcCredit, Frm, Tb1.Rows(0).Item("TicOrderNo").ToString)
            End If
        End If
    End Function

End Class
