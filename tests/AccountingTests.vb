Imports Xunit

''' <summary>
''' The accounting jobs through their own forms, against the database stand-in (db/start.sh): each
''' test opens the form as the main window does, fills its controls, clicks its buttons and reads
''' the database or the form back. Accounts 11029x, journal entry and document 91001 belong to
''' these tests. Message boxes are answered Yes (or OK) and their texts kept in Shown.
''' </summary>
Public Class AccountingTests
    Inherits JobTest

    ''' <summary>
    ''' Each test starts from a known state: Clean runs first so that rows left by an aborted run
    ''' cannot clash with the inserts below. Then journal entry 91001 is seeded as a balanced pair
    ''' of lines, 150 debit on 1101 and 150 credit on 31, linked to its header by MovementID =
    ''' MoveID and dated inside the 2026 range the statement tests ask for.
    ''' </summary>
    Public Sub New()
        Clean()
        Exec("INSERT INTO MoveGaid (MoveID, MoveCode, BranchID, FinancialID, Done, DateGr, DocNo, GaneralType, TypeNameGaid, TypeNameGaidEng) VALUES (91001, 91001, 1, 1, 'True', '2026/02/01', '91001', 16, N'قيد', 'Entry')")
        Exec("INSERT INTO MoveGaidDetails (MovementID, AccID, DebitLocal, CreditLocal, DateGr, Details, BranchID, FinancialID, DocNo, GaneralType) VALUES (91001, '1101', 150, 0, '2026/02/01', 'Test', 1, 1, '91001', 16)")
        Exec("INSERT INTO MoveGaidDetails (MovementID, AccID, DebitLocal, CreditLocal, DateGr, Details, BranchID, FinancialID, DocNo, GaneralType) VALUES (91001, '31', 0, 150, '2026/02/01', 'Test', 1, 1, '91001', 16)")
    End Sub

    ''' <summary>
    ''' The base teardown runs first, then Clean removes every row the test added or changed.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        Clean()
    End Sub

    ''' <summary>
    ''' The deletes are ordered with child rows first: details before their entry, vouchers' details
    ''' before vouchers, and balances before tree accounts. LIKE '11029_' matches exactly one
    ''' character after 11029, so it removes 110291 to 110297 but never 1102 or 110201. The UPDATEs
    ''' reset shared rows that tests alter rather than insert: start balances, 110201's limit and
    ''' the notes of 1101 and 31.
    ''' </summary>
    Private Shared Sub Clean()
        Exec("DELETE FROM MoveGaidDetails WHERE MovementID = 91001")
        Exec("DELETE FROM MoveGaid WHERE MoveID = 91001")
        Exec("DELETE FROM AccountBalance WHERE AccID LIKE '11029_'")
        Exec("DELETE FROM TreeAccount WHERE AccID LIKE '11029_'")
        Exec("DELETE FROM VouchersDetails WHERE VoucherID = 91002")
        Exec("DELETE FROM AllVouchers WHERE VoucherID = 91002")
        Exec("DELETE FROM ProviderCustomers WHERE AccID LIKE '11029_'")
        Exec("DELETE FROM AllInvoices WHERE InvoiceCode = 91001 AND FrmValue = 16")
        Exec("UPDATE AccountBalance SET StartDebit = 0, StartCredit = 0 WHERE AccID IN ('1101', '110201', '2101') AND BranchID = 1 AND FinancialID = 1")
        Exec("UPDATE TreeAccount SET MaxBalance = 0 WHERE AccID = '110201'")
        Exec("UPDATE AccountBalance SET NoteAccStat = '' WHERE AccID IN ('1101', '31')")
    End Sub

    ''' <summary>
    ''' Nodes.Find with True searches every level by the node's key, not its text. First throws when
    ''' no node has that key, so a missing account fails the test at this call.
    ''' </summary>
    Private Shared Function Node(T As TreeView, Key As String) As TreeNode
        Return T.Nodes.Find(Key, True).First()
    End Function

    ''' <summary>
    ''' Only the English name is typed, yet AccName is expected to carry it as well.
    ''' </summary>
    <Fact>
    Public Sub ChartOfAccountsAddsFindsEditsAndDeletesAnAccount()
        Dim F = Open(Of Accounting.FrmChartAccount)()
        Click(F, "BtnNew")
        C(F, "TxtMainAccountNo").Text = "1102"
        C(F, "TxtAccountNo").Text = "110291"
        C(F, "TxtAccountNameEng").Text = "Test Account 91"
        Click(F, "BtnSave")
        Assert.Equal("Test Account 91", CStr(Scalar("SELECT AccName FROM TreeAccount WHERE AccID = '110291'")))
        Assert.Equal("1102", CStr(Scalar("SELECT MainAccountNo FROM TreeAccount WHERE AccID = '110291'")))
        ' Saving a new account also gives it a balance row for branch 1 and year 1.
        Assert.Equal(1, Count("AccountBalance WHERE AccID = '110291' AND BranchID = 1 AND FinancialID = 1"))

        ' Found again as the tree's double-click finds it.
        C(F, "LisNo").Text = "110291"
        ' GetAccShow loads whatever account number LisNo holds, the same lookup the tree's
        ' double-click uses.
        F.GetAccShow()
        Assert.Equal("Test Account 91", C(F, "TxtAccountNameEng").Text)

        Click(F, "BtnEdit")
        ' When nothing is selected in the final-account combo, its first item is picked, so the
        ' edit is saved with a final account chosen.
        If C(F, "CmbFinalAccount").SelectedIndex < 0 Then C(F, "CmbFinalAccount").SelectedIndex = 0
        C(F, "TxtAccountNameEng").Text = "Test Account 91 edited"
        Click(F, "BtnSave")
        Assert.Equal("Test Account 91 edited", CStr(Scalar("SELECT AccNameEng FROM TreeAccount WHERE AccID = '110291'")))

        ' Delete is expected to remove the account's balance rows along with its tree row. The
        ' confirmation box is answered Yes.
        Click(F, "BtnDelete")
        Assert.Equal(0, Count("TreeAccount WHERE AccID = '110291'"))
        Assert.Equal(0, Count("AccountBalance WHERE AccID = '110291'"))

        ' The fund's cash type is listed and shown by its name, after the list's own blank row of 0 alone.
        C(F, "LisNo").Text = "1101"
        F.GetAccShow()
        Assert.Equal("Fund", C(F, "CmbTypeCash").Text)
        ' Two items: the blank row of 0 and the fund type itself.
        Assert.Equal(2, DirectCast(C(F, "CmbTypeCash"), ComboBox).Items.Count)
    End Sub

    ''' <summary>
    ''' Each refusal is counted through Shown. One message is expected for the missing names, and a
    ''' second for the taken number.
    ''' </summary>
    <Fact>
    Public Sub ChartOfAccountsRefusesAnAccountWithoutANameOrWithATakenNumber()
        Dim F = Open(Of Accounting.FrmChartAccount)()
        Click(F, "BtnNew")
        C(F, "TxtMainAccountNo").Text = "1102"
        C(F, "TxtAccountNo").Text = "110292"
        C(F, "TxtAccountNameArb").Text = ""
        C(F, "TxtAccountNameEng").Text = ""
        Click(F, "BtnSave")
        Assert.Equal(0, Count("TreeAccount WHERE AccID = '110292'"))
        Assert.Single(Shown)

        ' The English name is filled again here, so the only fault left is number 1101, which
        ' already exists.
        C(F, "TxtAccountNo").Text = "1101"
        C(F, "TxtAccountNameEng").Text = "Test Account 92"
        Click(F, "BtnSave")
        Assert.Equal(1, Count("TreeAccount WHERE AccID = '1101'"))
        Assert.Equal(0, Count("TreeAccount WHERE AccNameEng = 'Test Account 92'"))
        Assert.Equal(2, Shown.Count)
    End Sub

    ''' <summary>
    ''' MainOrSub, LevelAccount and MainFinalAccount are set so the account can be loaded and edited
    ''' like one the form saved.
    ''' </summary>
    <Fact>
    Public Sub ChartOfAccountsKeepsTheNumberWhenARenamedAccountHasATakenName()
        Exec("INSERT INTO TreeAccount (AccID, AccName, AccNameEng, MainAccountNo, MainOrSub, LevelAccount, MainFinalAccount) VALUES ('110296', 'T96', 'T96', '1102', 1, 4, 1)")
        Dim F = Open(Of Accounting.FrmChartAccount)()
        C(F, "LisNo").Text = "110296"
        F.GetAccShow()
        Click(F, "BtnEdit")
        ' Both the number and the name change in one save. Because the name belongs to 1101, the
        ' whole save is refused, and the old number 110296 stays while 110297 is never written.
        C(F, "TxtAccountNo").Text = "110297"
        C(F, "TxtAccountNameEng").Text = CStr(Scalar("SELECT AccNameEng FROM TreeAccount WHERE AccID = '1101'"))
        Click(F, "BtnSave")
        Assert.Equal(1, Count("TreeAccount WHERE AccID = '110296'"))
        Assert.Equal(0, Count("TreeAccount WHERE AccID = '110297'"))
    End Sub

    ''' <summary>
    ''' The single-pick dialog returns the selected node's key in AccNoR.
    ''' </summary>
    <Fact>
    Public Sub AccountTreeDialogsPickOneOrSeveralAccounts()
        Dim F = Open(Of Accounting.FrmTreeAccount)()
        F.TreeViewAccount.SelectedNode = Node(F.TreeViewAccount, "1101")
        Click(F, "BtnOK")
        Assert.Equal("1101", F.AccNoR)

        Dim S = Open(Of Accounting.FrmTreeAccountSelect)()
        Node(S.TreeViewAccount, "1101").Checked = True
        Node(S.TreeViewAccount, "1102").Checked = True
        Click(S, "BtnOK")
        ' The multi-pick dialog joins the ticked keys as quoted, comma-separated values, ready for
        ' an SQL IN list. This is the form typed into CmbAccountName further down.
        Assert.Equal("'1101','1102'", S.SqlAcc)
    End Sub

    ''' <summary>
    ''' The balance row gives 110293 the same shape as an account saved through the chart form.
    ''' </summary>
    <Fact>
    Public Sub AccountTreeDeletesOnlyTickedAccountsWithoutSubAccounts()
        Exec("INSERT INTO TreeAccount (AccID, AccName, AccNameEng, MainAccountNo, MainOrSub, LevelAccount) VALUES ('110293', 'T93', 'T93', '1102', 1, 4)")
        Exec("INSERT INTO AccountBalance (AccID, FinancialID, BranchID, MainAccountNo) VALUES ('110293', 1, 1, '1102')")
        Dim F = Open(Of Accounting.FrmTreeAccountDelete)()
        Node(F.TreeViewAccount, "110293").Checked = True
        ' 1102 is ticked too, but it has sub-accounts such as 110201, so it must survive while the
        ' childless 110293 goes.
        Node(F.TreeViewAccount, "1102").Checked = True
        Click(F, "BtnOK")
        Assert.Equal(0, Count("TreeAccount WHERE AccID = '110293'"))
        Assert.Equal(1, Count("TreeAccount WHERE AccID = '1102'"))
    End Sub

    ''' <summary>
    ''' 110294 is inserted with no balance row, so the copy must create one.
    ''' </summary>
    <Fact>
    Public Sub CopyingTheChartToABranchGivesItTheMissingBalanceRows()
        Exec("INSERT INTO TreeAccount (AccID, AccName, AccNameEng, MainAccountNo, MainOrSub, LevelAccount) VALUES ('110294', 'T94', 'T94', '1102', 1, 4)")
        Dim F = Open(Of Accounting.FrmTreeAccountCopyBranch)()
        ' The assertions expect the first listed branch to be branch 1.
        C(F, "CmbBranchName").SelectedIndex = 0
        Click(F, "BtnCopy")
        Assert.Equal(1, Count("AccountBalance WHERE AccID = '110294' AND BranchID = 1 AND FinancialID = 1"))
        ' 1101 already had a balance row. A count of exactly 1 shows that the copy adds only
        ' missing rows and does not duplicate existing ones.
        Assert.Equal(1, Count("AccountBalance WHERE AccID = '1101' AND BranchID = 1 AND FinancialID = 1"))
    End Sub

    <Fact>
    Public Sub StatementOfAccountListsTheAccountsEntries()
        Dim F = Open(Of Accounting.FrmReportOfStatmentAccount)()
        C(F, "CmbAccountName").Text = "1101"
        C(F, "CmbBranch").Text = "1"
        C(F, "DTFrom").Text = "2026/01/01"
        C(F, "DTTo").Text = "2026/12/31"
        Click(F, "BtnShow")
        ' Single fails when entry 91001 appears in the grid zero times or more than once. Val
        ' turns the cell's value into a number, so the comparison does not depend on how the
        ' number is formatted.
        Dim Entry = Rows(F).Single(Function(R) R.Cells("MoveCode").Value.ToString() = "91001")
        Assert.Equal(150.0, Val(Entry.Cells("DebitLocal").Value))

        ' The statement of several accounts takes them as the account tree's selection gives them.
        Dim M = Open(Of Accounting.FrmReportOfStatmentAccountMult)()
        ' Both lines of entry 91001 belong to the listed accounts, the debit on 1101 and the
        ' credit on 31, so the entry appears twice.
        C(M, "CmbAccountName").Text = "'1101','31'"
        C(M, "CmbBranch").Text = "1"
        C(M, "DTFrom").Text = "2026/01/01"
        C(M, "DTTo").Text = "2026/12/31"
        Click(M, "BtnShow")
        Assert.Equal(2, Rows(M).Where(Function(R) R.Cells("MoveCode").Value.ToString() = "91001").Count())
    End Sub

    <Fact>
    Public Sub DocumentFormsShowTheEntryAndTheOpeningBalance()
        Dim M = Open(Of Accounting.FrmMovementsEntry)()
        ' The entry is loaded by its document number, 91001.
        M.GetTypeAddj(0, "91001")
        ' The account numbers are sorted before comparing, so the grid's row order does not
        ' matter.
        Assert.Equal({"1101", "31"}, Rows(M).Select(Function(R) CStr(R.Cells("AccID").Value)).OrderBy(Function(X) X).ToArray())

        ' With AccRID set before the form opens, only that account's row is listed.
        Dim B = Open(New Accounting.FrmOpeningBalance With {.AccRID = "1101"})
        Assert.Equal("1101", CStr(Rows(B).Single().Cells("AccID").Value))
    End Sub

    <Fact>
    Public Sub SearchOfDocumentsFindsEntriesAndVouchersAndOpensThem()
        ' Voucher 91002 has a single detail line of 40, which is the amount searched for further
        ' down.
        Exec("INSERT INTO AllVouchers (VoucherID, VoucherCode, FrmValueVoucher, BranchID, FinancialID, DateGr) VALUES (91002, 91002, 1, 1, 1, '2026/02/02')")
        Exec("INSERT INTO VouchersDetails (VoucherID, VoucherAmount) VALUES (91002, 40)")
        Dim F = Open(Of Accounting.FrmSearchDocumnets)()
        ' Index 2 searches by document number.
        C(F, "CmbTypeSearch").SelectedIndex = 2
        Dim Box As TextBox = C(F, "TxtSearchBy")
        ' The text is typed while the box has focus. Focus then moves to the grid and pending
        ' messages are pumped, as when a user leaves the box, and the search is expected to have
        ' filled the grid by then.
        Box.Focus()
        Box.Text = "91001"
        CType(C(F, "DGVINVOICE"), DataGridView).Focus()
        Application.DoEvents()
        Dim Found = Rows(F).Single()
        Assert.Equal("91001", CStr(Found.Cells("DocNo").Value))

        ' A double-click on the row opens its document: here the journal entry.
        DoubleClick(Found.Cells("DocNo"))
        ' Exactly one entry form must be open, and it shows the two seeded lines.
        Dim Doc = Application.OpenForms.OfType(Of Accounting.FrmMovementsEntry)().Single()
        Assert.Equal(2, Rows(Doc).Count)

        ' By amount: the receipt voucher of 40, opened as well.
        C(F, "CmbTypeSearch").SelectedIndex = 1
        Box.Focus()
        Box.Text = "40"
        CType(C(F, "DGVINVOICE"), DataGridView).Focus()
        Application.DoEvents()
        Found = Rows(F).Single()
        ' The row is expected to report FrmValue 15. Opening it must show a receipt voucher form
        ' holding the voucher's one detail line.
        Assert.Equal({"91002", "15"}, {"DocNo", "FrmValue"}.Select(Function(X) CStr(Found.Cells(X).Value)).ToArray())
        DoubleClick(Found.Cells("DocNo"))
        Assert.Single(Rows(Application.OpenForms.OfType(Of Accounting.FrmReceiptVouchers)().Single()))
    End Sub
    <Fact>
    Public Sub BalancesOfFundsCustomersAndSuppliersShowTheirAccounts()
        ' 1101 is expected at 250, even though entry 91001 also debits it 150. The balance read
        ' here therefore follows the start values only.
        Exec("UPDATE AccountBalance SET StartDebit = 250 WHERE AccID = '1101' AND BranchID = 1 AND FinancialID = 1")
        Exec("UPDATE AccountBalance SET StartDebit = 70 WHERE AccID = '110201' AND BranchID = 1 AND FinancialID = 1")
        ' A start credit of 40 is expected to show as -40, because the balance is taken as debit
        ' minus credit.
        Exec("UPDATE AccountBalance SET StartCredit = 40 WHERE AccID = '2101' AND BranchID = 1 AND FinancialID = 1")
        ' Keying the expectations by form lets one loop drive all three balance windows.
        Dim Expected As New Dictionary(Of Form, String()) From {
            {Open(Of Accounting.FrmAccountFundBalance)(), {"1101", "250"}},
            {Open(Of Accounting.FrmAccountCustomerBalance)(), {"110201", "70"}},
            {Open(Of Accounting.FrmAccountProviderBalance)(), {"2101", "-40"}}}
        For Each F In Expected
            Click(F.Key, "BtnShow")
            Dim Row = Rows(F.Key).Single(Function(R) Convert.ToString(R.Cells("AccID").Value) = F.Value(0))
            Assert.Equal(Val(F.Value(1)), Val(Row.Cells("CurrentBalance").Value))
        Next

        ' The customers' debit and suppliers' credit lists, aged up to the chosen date.
        Dim Aged As New Dictionary(Of Form, String()) From {
            {Open(Of Accounting.FrmAccountCustomerDebit)(), {"110201", "70"}},
            {Open(Of Accounting.FrmAccountProviderCredit)(), {"2101", "-40"}}}
        For Each F In Aged
            ' Setting the end date to the close of 2026 ages the balances up to that date.
            C(F.Key, "DTTo").Text = "2026/12/31"
            Click(F.Key, "BtnShow")
            Dim Row = Rows(F.Key).Single(Function(R) Convert.ToString(R.Cells("AccID").Value) = F.Value(0))
            Assert.Equal(Val(F.Value(1)), Val(Row.Cells("CurBal").Value))
        Next
    End Sub

    <Fact>
    Public Sub DebitLimitOfACustomerIsTypedInTheGridAndSaved()
        Exec("INSERT INTO TreeAccount (AccID, AccName, AccNameEng, MainAccountNo, MainOrSub, LevelAccount) VALUES ('110295', 'T95', 'T95', '1102', 1, 4)")
        Exec("INSERT INTO ProviderCustomers (ProviderCustomerID, ProviderCustomerCode, BranchID, PCNameEng, AccID, FrmValueCust) VALUES (95, 95, 1, 'T95', '110295', 0)")
        Dim F = Open(Of Accounting.FrmDebitLimit)()
        ' Index 0 is a filter that still lists 110295, even though the account has no balance row.
        C(F, "CmbBalance").SelectedIndex = 0
        Click(F, "BtnShow")
        ' Edit comes before typing, so the grid accepts the new values.
        Click(F, "BtnEdit")
        Dim Grid As DataGridView = C(F, "DGVINVOICE")
        Dim Row = Rows(F).Single(Function(R) Convert.ToString(R.Cells("AccID").Value) = "110295")
        ' Typed as a user does: the cell's editor takes the text and the edit ends.
        For Each Cell In {"MaxBalance", "AccPeriod"}
            Grid.CurrentCell = Row.Cells(Cell)
            ' BeginEdit(True) selects the cell's text, so the typed value replaces it. EndEdit
            ' commits the value to the cell before Save reads the grid.
            Grid.BeginEdit(True)
            Grid.EditingControl.Text = If(Cell = "MaxBalance", "700", "30")
            Grid.EndEdit()
        Next
        Click(F, "BtnSave")
        Assert.Equal(700.0, CDbl(Scalar("SELECT MaxBalance FROM TreeAccount WHERE AccID = '110295'")))
        Assert.Equal("30", CStr(Scalar("SELECT AccPeriod FROM TreeAccount WHERE AccID = '110295'")))
    End Sub

    <Fact>
    Public Sub DebitLimitFiltersBalancesOfTheShownYearOnly()
        Exec("INSERT INTO TreeAccount (AccID, AccName, AccNameEng, MainAccountNo, MainOrSub, LevelAccount) VALUES ('110295', 'T95', 'T95', '1102', 1, 4)")
        Exec("INSERT INTO ProviderCustomers (ProviderCustomerID, ProviderCustomerCode, BranchID, PCNameEng, AccID, FrmValueCust) VALUES (95, 95, 1, 'T95', '110295', 0)")
        Exec("INSERT INTO AccountBalance (AccID, FinancialID, BranchID, MainAccountNo) VALUES ('110295', 1, 1, '1102')")
        ' The zero balance is in year 1, the year shown, and the 100 is in year 2.
        Exec("INSERT INTO AccountBalance (AccID, FinancialID, BranchID, MainAccountNo, StartDebit) VALUES ('110295', 2, 1, '1102', 100)")
        ' The default filter hides a zero balance: this year's is 0, whatever another year holds.
        Dim F = Open(Of Accounting.FrmDebitLimit)()
        ' With the default filter and no year 1 balance, the row must not be listed, whatever year
        ' 2 holds.
        Click(F, "BtnShow")
        Assert.Empty(Rows(F).Where(Function(R) Convert.ToString(R.Cells("AccID").Value) = "110295"))
    End Sub

    <Fact>
    Public Sub StatementOfSeveralAccountsPrintsItsOwnRows()
        Dim S = Open(Of Accounting.FrmReportOfStatmentAccount)()
        C(S, "CmbAccountName").Text = "1101"
        C(S, "CmbBranch").Text = "1"
        Click(S, "BtnShow")
        ' Printing the single statement first leaves a report window open before the multi-account
        ' one.
        Click(S, "BtnPrint")

        ' The window of the several accounts is made before its report: it shows that one, not the one before.
        Dim M = Open(Of Accounting.FrmReportOfStatmentAccountMult)()
        C(M, "CmbAccountName").Text = "'1101','31'"
        C(M, "CmbBranch").Text = "1"
        C(M, "DTFrom").Text = "2026/01/01"
        C(M, "DTTo").Text = "2026/12/31"
        Click(M, "BtnShow")
        Click(M, "BtnPrint")
        ' The last report window must belong to the several-accounts statement and hold both lines
        ' of entry 91001, not the single statement's rows.
        Dim R = Application.OpenForms.OfType(Of Reports.FrmMainReport)().Last()
        Assert.Equal(2, R.ReportTable().Rows.Cast(Of DataRow)().Count(Function(X) Convert.ToString(X("MoveCode")) = "91001"))
    End Sub

    <Fact>
    Public Sub StatementPrintedForAnotherAccountKeepsThatAccountsNote()
        Exec("UPDATE AccountBalance SET NoteAccStat = 'Note 1101' WHERE AccID = '1101' AND BranchID = 1")
        Dim S = Open(Of Accounting.FrmReportOfStatmentAccount)()
        C(S, "CmbAccountName").Text = "1101"
        C(S, "CmbBranch").Text = "1"
        Click(S, "BtnShow")
        ' The combo is switched to account 31 after showing 1101, so printing happens for an
        ' account other than the one shown.
        C(S, "CmbAccountName").Text = "31"
        Click(S, "BtnPrint")
        ' 31's note must stay as Clean left it, and not take 1101's note.
        Assert.Equal("", CStr(Scalar("SELECT NoteAccStat FROM AccountBalance WHERE AccID = '31' AND BranchID = 1")))
    End Sub

    <Fact>
    Public Sub StatementOverYearsListsTheCurrentYearAndItsEntries()
        Dim F = Open(Of Accounting.FrmReportOfStatmentAccountYears)()
        Dim Years As CheckedListBox = C(F, "CKBFileName")
        ' When the form opens, only the current database is ticked in the year list.
        Assert.Equal({Accounting.ModAccounting.DBName}, Years.CheckedItems.Cast(Of Object)().Select(Function(X) CStr(X)).ToArray())
        C(F, "CmbAccountName").Text = "1101"
        C(F, "CmbBranch").Text = "1"
        C(F, "DTFrom").Text = "2026/01/01"
        C(F, "DTTo").Text = "2026/12/31"
        Click(F, "BtnShow")
        Dim Entry = Rows(F).Single(Function(R) Convert.ToString(R.Cells("MoveCode").Value) = "91001")
        Assert.Equal(150.0, Val(Entry.Cells("DebitLocal").Value))
    End Sub
End Class
