' Runs a customer maintenance form against SQL Server, covering deleting, loading, searching and
' printing customer records, plus opening related accounting and sales forms for the shown
' customer. A list selection or an ID in CustomerID flows through ShowBranches into the text
' boxes. ShowBranches then calls ShowDataBalance, which depends on the account number ShowBranches
' has just written into TxtAccountNo. Every ProviderCustomers query here filters on
' FrmValueCust=0, so rows with other values are never loaded, listed, printed or deleted by this
' form. Each lookup opens its own connection and closes it before the next helper runs.
Imports System.Data.SqlClient
Partial Public Class FrmCustomers
    Inherits System.Windows.Forms.Form

    Public Sub DELETEDRECORD()
        ' The empty check is on the visible customer code, while the DELETE below keys on the
        ' hidden TxtCustomerID value.
        If TxtCustomerNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim x As String
        ' MessageBox.Show returns a DialogResult, and storing it in a String keeps its number as
        ' text. Yes becomes "6", which then compares equal to vbYes (6) in the numeric comparison
        ' below.
        x = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If x = vbYes Then
            ' Users without the edit permission must pass the password/PIN dialog. When its P is
            ' 0, the deletion stops before any connection is opened.
            If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
                Dim FCP As New Classes.FrmConfimPasswordPIN()
                FCP.ShowDialog()
                If FCP.P = 0 Then Exit Sub
            End If
            ' The connection is opened outside the Try, so a failure to connect is not turned into
            ' the NotDeleteN message.
            Dim sqlconDel As New SqlClient.SqlConnection
            sqlconDel.ConnectionString = SqlConstring
            sqlconDel.Open()
            Dim sqlcomDel As New SqlClient.SqlCommand
            sqlcomDel.Connection = sqlconDel
            sqlcomDel.CommandType = CommandType.Text
            Dim DelInt As Integer
            Try
                sqlcomDel.CommandText = "Delete from dbo.ProviderCustomers   where  ProviderCustomerID =@ProviderCustomerID And FrmValueCust=0"
                sqlcomDel.Parameters.AddWithValue("@ProviderCustomerID", TxtCustomerID.Text)
                ' ExecuteNonQuery returns the number of rows removed. It is 0 when the ID does not
                ' exist or the row has a non-zero FrmValueCust.
                DelInt = sqlcomDel.ExecuteNonQuery()
                ' The log entry is written only when at least one row was removed.
                If DelInt > 0 Then
                    Clsmain.SaveAllTransfer("حذف عميل", 12, 2, TxtCustomerNo.Text, BranchID)
                    ' The form is cleared before FillCom runs, so the deleted customer no longer
                    ' shows in any field.
                    CLEARDATA()
                    FillCom()
                End If
            Catch ex As Exception
                ' Any exception from the DELETE, the log call, CLEARDATA or FillCom lands here.
                ' The dispose and close that follow sit outside the Try, so they still run
                ' afterwards.
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            sqlcomDel.Dispose()
            sqlconDel.Close()
        Else : Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Every selection change reloads the whole form from the selected value. Exceptions are
    ''' swallowed, so a selection that cannot be loaded leaves the previous values on screen.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads one customer by ProviderCustomerID into the form, then refreshes its balances and
    ''' branches. If no row matches, the text boxes keep their old values, but ShowDataBalance and
    ''' FillBranchCustomer still run. As a Function with no Return, it yields Nothing.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Dim sqlconShowdate As New SqlClient.SqlConnection
        Try
            Dim sqlcomShowdate As SqlClient.SqlCommand
            sqlconShowdate.ConnectionString = SqlConstring
            sqlcomShowdate = New SqlClient.SqlCommand
            sqlcomShowdate.Connection = sqlconShowdate
            sqlconShowdate.Open()
            sqlcomShowdate.CommandText = "Select * from ProviderCustomers where ProviderCustomerID =@ProviderCustomerID And FrmValueCust=0"
            sqlcomShowdate.Parameters.AddWithValue("@ProviderCustomerID", ValueID)
            Dim objdr2 As SqlClient.SqlDataReader
            objdr2 = sqlcomShowdate.ExecuteReader
            If objdr2.Read() Then
                ' The ID and code are copied back from the row, so later delete, print and archive
                ' actions use exactly what the database holds.
                TxtCustomerID.Text = objdr2.Item("ProviderCustomerID").ToString
                TxtCustomerNo.Text = objdr2.Item("ProviderCustomerCode").ToString
                TxtCustomerNameArb.Text = objdr2.Item("PCName").ToString
                TxtCustomerNameEng.Text = objdr2.Item("PCNameEng").ToString
                TxtCustomerContactArb.Text = objdr2.Item("PCPerson").ToString
                TxtCustomerAddressArb.Text = objdr2.Item("PCAddress").ToString
                TxtFax.Text = objdr2.Item("Fax").ToString
                TxtAccountNo.Text = objdr2.Item("AccID").ToString
                TxtMobile.Text = objdr2.Item("Mobile").ToString
                TxtEmail.Text = objdr2.Item("EMail").ToString
                TxtZip.Text = objdr2.Item("Zip").ToString
                TxtPOBox.Text = objdr2.Item("PBox").ToString
                TxtPhone.Text = objdr2.Item("Phone").ToString
                ' Val turns an empty or non-numeric discount into 0 and reads only the leading
                ' number. For example, "12.5" becomes 12.5.
                TxtDiscountCash.Text = Val(objdr2.Item("DiscountPriceValue").ToString)
                TxtNotes.Text = objdr2.Item("Notes1").ToString
                TxtBarcodeNo.Text = objdr2.Item("BarcodeNo").ToString
                ' The country is set first, then FillCity runs, and only then is the city
                ' selected. The city value is therefore applied to whatever FillCity leaves in
                ' CmbCity.
                CmbCountry.SelectedValue = objdr2.Item("CountryID")
                FillCity()
                CmbCity.SelectedValue = objdr2.Item("CityID")
                CmbNameSalesman.SelectedValue = objdr2.Item("SalemanID")
                CmbCustomerGroup.SelectedValue = objdr2.Item("GroupNo")
                ' Val turns an empty price type into 0. Any exception here
                ' or below goes to the outer Catch, which silently skips the remaining fields,
                ' ShowDataBalance and FillBranchCustomer.
                CmbPrice.SelectedIndex = Val(objdr2.Item("DiscountPriceType").ToString)
                TxtTaxNo.Text = objdr2.Item("TaxNo").ToString
                ' Checked is converted from the text "True" or "False". An empty value leaves
                ' it unchecked.
                ChAddTax.Checked = objdr2.Item("Taxable").ToString <> "" AndAlso CBool(objdr2.Item("Taxable").ToString)
                ' The customer type is stored as the combo's index. A stored "1" selects the
                ' second item.
                CmbType.SelectedIndex = Val(objdr2.Item("PCType").ToString)
                TxtIdnitityNo.Text = objdr2.Item("IdnitityNo").ToString

            End If
            ' The reader and connection are closed before ShowDataBalance and FillBranchCustomer
            ' run, because those open connections of their own.
            objdr2.Close()
            sqlconShowdate.Close()
            ' ShowDataBalance must come after TxtAccountNo is filled above, since it reads the
            ' account number from that box.
            ShowDataBalance()
            FillBranchCustomer()
        Catch ex As Exception

        Finally
            ' Closing an already closed SqlConnection has no effect. This line only matters when
            ' an exception skipped the Close inside the Try.
            sqlconShowdate.Close()
        End Try
    End Function
    ''' <summary>
    ''' Shows the balance of the account in TxtAccountNo for the current BranchID and FinancialID,
    ''' reading only the first matching row. Example: StartDebit 500, StartCredit 200, BalanceDebit
    ''' 1000 and BalanceCredit 300 give StartBalance 300 and CurrentBalance 300 + 700 = 1000.
    ''' </summary>
    Function ShowDataBalance()
        Dim sqlconShowdate As New SqlClient.SqlConnection
        Try
            sqlconShowdate.ConnectionString = SqlConstring
            Dim sqlcomShowdate As New SqlClient.SqlCommand
            sqlcomShowdate.Connection = sqlconShowdate
            sqlconShowdate.Open()
            sqlcomShowdate.CommandText = "Select (StartDebit-StartCredit) AS StartBalance,BalanceDebit, BalanceCredit,(StartDebit-StartCredit)+(BalanceDebit-BalanceCredit) as CurrentBalance from AccountBalance where AccID =@AccID and BranchID=@BranchID and FinancialID=@FinancialID"
            sqlcomShowdate.Parameters.AddWithValue("@AccID", TxtAccountNo.Text)
            sqlcomShowdate.Parameters.AddWithValue("@BranchID", BranchID)
            sqlcomShowdate.Parameters.AddWithValue("@FinancialID", FinancialID)
            Dim objdr2 As SqlClient.SqlDataReader
            objdr2 = sqlcomShowdate.ExecuteReader
            If objdr2.Read Then
                ' Values pass through Val, so a NULL column reads as 0, and each is rounded to 2
                ' decimals. For example, 123.456 shows as 123.46.
                TxtOpenBal.Text = Math.Round(Val(objdr2.Item("StartBalance").ToString), 2)
                TxtDebitBal.Text = Math.Round(Val(objdr2.Item("BalanceDebit").ToString), 2)
                TxtCreditBal.Text = Math.Round(Val(objdr2.Item("BalanceCredit").ToString), 2)
                TxtCurBal.Text = Math.Round(Val(objdr2.Item("CurrentBalance").ToString), 2)
            Else
                ' With no balance row for this account, branch and financial period, all four
                ' boxes show 0 instead of keeping the previous customer's figures.
                TxtOpenBal.Text = 0
                TxtDebitBal.Text = 0
                TxtCreditBal.Text = 0
                TxtCurBal.Text = 0
            End If
            objdr2.Close()
            sqlconShowdate.Close()

        Catch ex As Exception

        Finally
            sqlconShowdate.Close()
        End Try
    End Function
    ''' <summary>
    ''' Fills the form from the customer linked to the given account number. Unlike ShowBranches, it
    ''' leaves the ID, code and salesman untouched and does not refresh balances. If no customer
    ''' uses the account, nothing changes.
    ''' </summary>
    Function ShowDataReady(ByVal AccIDR As String)
        Try
            Dim sqlcomShowdate As SqlClient.SqlCommand
            Dim sqlconShowdate As New SqlClient.SqlConnection
            sqlconShowdate.ConnectionString = SqlConstring
            sqlcomShowdate = New SqlClient.SqlCommand
            sqlcomShowdate.Connection = sqlconShowdate
            sqlconShowdate.Open()
            sqlcomShowdate.CommandText = "Select * from ProviderCustomers where AccID =@AccID And FrmValueCust=0"
            sqlcomShowdate.Parameters.AddWithValue("@AccID", AccIDR)
            Dim objdr2 As SqlClient.SqlDataReader
            objdr2 = sqlcomShowdate.ExecuteReader
            If objdr2.Read() Then
                TxtCustomerNameArb.Text = objdr2.Item("PCName").ToString
                TxtCustomerNameEng.Text = objdr2.Item("PCNameEng").ToString
                TxtCustomerContactArb.Text = objdr2.Item("PCPerson").ToString
                TxtCustomerAddressArb.Text = objdr2.Item("PCAddress").ToString
                TxtFax.Text = objdr2.Item("Fax").ToString
                TxtAccountNo.Text = objdr2.Item("AccID").ToString
                TxtMobile.Text = objdr2.Item("Mobile").ToString
                TxtEmail.Text = objdr2.Item("EMail").ToString
                TxtZip.Text = objdr2.Item("Zip").ToString
                TxtPOBox.Text = objdr2.Item("PBox").ToString
                TxtPhone.Text = objdr2.Item("Phone").ToString
                TxtDiscountCash.Text = Val(objdr2.Item("DiscountPriceValue").ToString)
                TxtNotes.Text = objdr2.Item("Notes1").ToString
                TxtBarcodeNo.Text = objdr2.Item("BarcodeNo").ToString
                CmbCountry.SelectedValue = objdr2.Item("CountryID")
                FillCity()
                CmbCity.SelectedValue = objdr2.Item("CityID")
                CmbPrice.SelectedIndex = Val(objdr2.Item("DiscountPriceType").ToString)
                TxtTaxNo.Text = objdr2.Item("TaxNo").ToString
                ' An empty Taxable value short-circuits to unchecked before CBool runs.
                ChAddTax.Checked = objdr2.Item("Taxable").ToString <> "" AndAlso CBool(objdr2.Item("Taxable").ToString)
                CmbType.SelectedIndex = Val(objdr2.Item("PCType").ToString)
                CmbCustomerGroup.SelectedValue = objdr2.Item("GroupNo")
                TxtIdnitityNo.Text = objdr2.Item("IdnitityNo").ToString
            End If

            objdr2.Close()
            sqlconShowdate.Close()

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' CmbSearch picks the search mode: 0 by customer code, 1 by name and 2 by tax number. Only the
    ''' fourth argument changes between modes, except the English name mode, which also swaps the
    ''' second argument to PCNameEng. Name search runs only for the ar-Sa and en-Us languages.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged

        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "ProviderCustomerCode", TxtSearch.Text, "FrmValueCust", 0, LisBSearch, "BranchID", BranchID)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "PCName", TxtSearch.Text, "FrmValueCust", 0, LisBSearch, "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "PCNameEng", TxtSearch.Text, "FrmValueCust", 0, LisBSearch, "BranchID", BranchID)
            End If
        ElseIf CmbSearch.SelectedIndex = 2 Then
            Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "TaxNo", TxtSearch.Text, "FrmValueCust", 0, LisBSearch, "BranchID", BranchID)

        End If
    End Sub
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim FTA As New Accounting.FrmTreeAccount
        ' A Nothing account from the tree dialog becomes "0", which the check below treats as no
        ' selection.
        FTA.ShowDialog() : AccNoR = If(FTA.AccNoR, "0")
        TxtAccountNo.Text = AccNoR
        If TxtAccountNo.Text.ToString <> "0" Then
            ' ShowData fills the names from the chart of accounts first. ShowDataReady then
            ' overwrites them and the other fields when a customer already uses this account, so
            ' an existing customer's data wins.
            ShowData(TxtAccountNo.Text)
            ShowDataReady(TxtAccountNo.Text)
            TxtCustomerNameArb.Focus()
        End If
        ' AccNoR is reset after each browse so the next browse cannot reuse a previous account.
        AccNoR = 0
    End Sub
    ''' <summary>
    ''' Copies only the Arabic and English account names from TreeAccount into the customer name
    ''' boxes. If no account matches, or the query throws, the boxes are left unchanged.
    ''' </summary>
    Function ShowData(ByVal AccIDR As String)
        Try
            Dim sqlcomShowdate As SqlClient.SqlCommand
            Dim sqlconShowdate As New SqlClient.SqlConnection
            sqlconShowdate.ConnectionString = SqlConstring
            sqlcomShowdate = New SqlClient.SqlCommand
            sqlcomShowdate.Connection = sqlconShowdate
            sqlconShowdate.Open()
            sqlcomShowdate.CommandText = "Select AccName,AccNameEng from TreeAccount where AccID =@AccID"
            sqlcomShowdate.Parameters.AddWithValue("@AccID", AccIDR)
            Dim objdr2 As SqlClient.SqlDataReader
            objdr2 = sqlcomShowdate.ExecuteReader
            If objdr2.Read() Then
                TxtCustomerNameArb.Text = objdr2.Item("AccName").ToString
                TxtCustomerNameEng.Text = objdr2.Item("AccNameEng").ToString
            End If
            objdr2.Close()
            sqlconShowdate.Close()
        Catch ex As Exception
        End Try
    End Function
    Private Sub TxtCustomerNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCustomerNo.KeyPress, TxtFax.KeyPress, TxtMobile.KeyPress, TxtPhone.KeyPress, TxtTaxNo.KeyPress, TxtBarcodeNo.KeyPress, TxtIdnitityNo.KeyPress
        ' Only digits, Enter (13), NUL (0) and Backspace (8) get through. Every other typed key,
        ' including '.' and '-', is discarded by setting Handled.
        If Not (Asc(e.KeyChar) = 13) AndAlso Not (Asc(e.KeyChar) = 0) AndAlso Not (Asc(e.KeyChar) = 8) AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtCustomerNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCustomerNo.TextChanged
    End Sub

    Private Sub CmbCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for user changes, not for code that sets SelectedValue.
    ''' That is why the loading methods call FillCity themselves.
    ''' </summary>
    Private Sub CmbCountry_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectionChangeCommitted
        FillCity()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds a report query that mirrors the current search mode. With an empty search box it
    ''' prints every customer of the branch. Otherwise it does a prefix LIKE, so "Ab" matches names
    ''' starting with "Ab". If the language is neither ar-Sa nor en-Us, mode 1 leaves the query
    ''' empty and the report name is empty too. Exceptions are swallowed, so nothing appears.
    ''' </summary>
    Sub BTNPRINTED()
        Try
            Dim strgetsearch As String = ""
            Dim DS = New Reports.DSReport()
            If TxtSearch.Text = "" Then
                strgetsearch = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=0"
            ElseIf CmbSearch.SelectedIndex = 0 Then
                ' Single quotes in the search text are doubled so the text stays inside the N'...'
                ' literal. For example, O'Neil becomes O''Neil.
                strgetsearch = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=0 and " & "ProviderCustomerCode" & "  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
            ElseIf CmbSearch.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    strgetsearch = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=0 and " & "PCName" & "  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf currentLanguage = "en-Us" Then
                    strgetsearch = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=0 and " & "PCNameEng" & "  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                End If
            ElseIf CmbSearch.SelectedIndex = 2 Then
                strgetsearch = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=0 and TaxNo like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
            End If
            Dim ReportName As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\Customers.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\CustomersEng.rpt"
            End If
            Dim Report As New Reports.ClsReport()
            Report.SetvaluesForReport(strgetsearch, DS, ReportName, "ViewPrintCustomerProvider")
            Dim ObjectReport = New Reports.FrmMainReport()
            ObjectReport.Show()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Prints a card for the customer code in TxtCustomerNo. The code is placed unquoted in the
    ''' WHERE clause, so printing is allowed only when IsNumeric accepts it. For example, "105"
    ''' yields ProviderCustomerCode=105. The company name read through GetEnter2 is repeated in
    ''' every row as the Notes2 column.
    ''' </summary>
    Sub BTNPRINTEDCARD()
        Try
            Dim strgetsearch As String = ""
            Dim DS = New Reports.DSReport()
            If TxtCustomerNo.Text <> "" AndAlso IsNumeric(TxtCustomerNo.Text) Then
                strgetsearch = "Select ProviderCustomerCode,PCName,AccID,BarcodeNo,N'" & Replace(Clsmain.GetEnter2("CompanyInformation", "CINameArb"), "'", "''") & "' as Notes2 from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=0 and ProviderCustomerCode=" & TxtCustomerNo.Text & ""
            Else : Exit Sub
            End If
            Dim ReportName As String = ""
            ReportName = Application.StartupPath & "\CustomersCard.rpt"
            Dim Report As New Reports.ClsReport()
            Report.SetvaluesForReport(strgetsearch, DS, ReportName, "ViewPrintCustomerProvider")
            Dim ObjectReport = New Reports.FrmMainReport()
            ObjectReport.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtAccountNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAccountNo.KeyPress
        ' Only Backspace is accepted, so the account number can be set by the browse button and
        ' cleared, but not typed.
        If Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub TxtAccountNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNo.TextChanged

    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        ' With On Error Resume Next, a failing step is skipped and the rest still runs, so the
        ' handler never raises.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim kn As Integer
                Dim s As String = ""
                Dim DsCMBOA As New DataSet
                ' The current salesman is saved before the reload and restored after it, so
                ' releasing Ctrl refreshes the list for the branch without losing the selection.
                kn = CmbNameSalesman.SelectedValue
                s = "SELECT SalesManCode,SalName,SalNameEng" & " FROM SalesManInfo where BranchID=" & BranchID & ""
                Clsmain.filldataset(CmbNameSalesman, DsCMBOA, s, "2")
                CmbNameSalesman.SelectedValue = kn
        End Select
    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub
    Private Sub BtnCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCountry.Click
        Dim FCT As New FrmCountries
        FCT.ShowDialog()
        ' The country list is refilled before selecting the returned COID, so a country just added
        ' in the dialog can be selected. FillCity then loads the cities for whichever country ends
        ' up selected.
        FillCountry()
        If FCT.COID <> "" Then
            CmbCountry.SelectedValue = CInt(FCT.COID)
        End If
        FillCity()
    End Sub
    Private Sub BtnCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCity.Click
        Dim FCTR As New FrmCitys
        FCTR.ShowDialog()
        ' The city list is refilled first so a city added in the dialog is available. The empty
        ' check skips selection when the dialog returned nothing.
        FillCity()
        If FCTR.CIID <> "" Then
            CmbCity.SelectedValue = CInt(FCTR.CIID)
        End If
    End Sub

    Private Sub BtnReportStatment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReportStatment.Click
        Dim FrmStatement As New Accounting.FrmReportOfStatmentAccount
        FrmStatement.AccNID = TxtAccountNo.Text
        FrmStatement.BrID = BranchID
        FrmStatement.CoID = 0
        FrmStatement.MdiParent = Me.MdiParent
        FrmStatement.Show()
    End Sub

    Private Sub BtnReportOpeningBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReportOpeningBalance.Click
        Dim FrmOpening As New Accounting.FrmOpeningBalance
        FrmOpening.AccRID = TxtAccountNo.Text
        FrmOpening.MdiParent = Me.MdiParent
        FrmOpening.Show()
    End Sub

    Private Sub BtnPurchasesPriceItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPurchasesPriceItems.Click
        Dim FrmPrices As New PointOfSales.FrmPriceSalesItems
        FrmPrices.Account(TxtCustomerID.Text)
        FrmPrices.MdiParent = Me.MdiParent
        FrmPrices.Show()
    End Sub

    Private Sub BtnReportPurchasesMovement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReportPurchasesMovement.Click
        Dim FrmMovements As New PointOfSales.FrmMovementsSalesInvoice
        FrmMovements.Account(TxtCustomerID.Text)
        FrmMovements.MdiParent = Me.MdiParent
        FrmMovements.Show()
    End Sub

    Private Sub FrmCustomers_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' When CustomerID was set before the form opened, selecting it in the list fires
        ' SelectedIndexChanged, which loads the record through ShowBranches. The value is
        ' converted to Integer before it is assigned to SelectedValue.
        If CustomerID <> "" Then
            LisBSearch.SelectedValue = CInt(CustomerID)
        End If
    End Sub

    Private Sub BtnDebitLimieCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDebitLimieCustomer.Click
        Dim FrmLimit As New Accounting.FrmDebitLimit
        FrmLimit.TypeAccNo = TxtAccountNo.Text
        FrmLimit.TypeAccID = 0
        FrmLimit.MdiParent = Me.MdiParent
        FrmLimit.Show()
    End Sub

    Private Sub TxtCustomerNameArb_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCustomerNameArb.GotFocus
        SetKeyboardLanguage("ar-SA")
    End Sub

    Private Sub TxtCustomerNameEng_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCustomerNameEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub

    Private Sub BtnBranchCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBranchCustomer.Click
        ' CustomerID carries the current customer into the modal branches dialog. It is cleared
        ' afterwards, and the branch list here is reloaded to show any changes.
        CustomerID = TxtCustomerID.Text
        Dim FrmCustBranches As New FrmCustomersBranches
        FrmCustBranches.ShowDialog()
        CustomerID = ""
        FillBranchCustomer()
    End Sub

    Private Sub CmbCustomerGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerGroup.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim kn As Integer
                Dim s As String = ""
                Dim DsCMBOA As New DataSet
                ' The current group is remembered across the reload and reselected afterwards. On
                ' Error Resume Next means a failed reload leaves the combo as it was.
                kn = CmbCustomerGroup.SelectedValue
                s = "SELECT MDCode,MName,MNameEng" & " FROM MainData where MFrmValue=7"
                Clsmain.filldataset(CmbCustomerGroup, DsCMBOA, s, "2")
                CmbCustomerGroup.SelectedValue = kn
        End Select
    End Sub

    Private Sub CmbCustomerGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCustomerGroup.SelectedIndexChanged

    End Sub

    Private Sub TxtDiscountCash_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountCash.KeyPress
        ' Only digits (48–57), '.' (46) and Backspace (8) are let through. Several dots can be
        ' typed, and Val then reads only up to the second dot, so "1.2.3" counts as 1.2.
        If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) = True Then
            If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) = True Then
                Exit Sub
            End If
            e.Handled = True
        End If
    End Sub

    Private Sub TxtDiscountCash_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountCash.Leave
        ' The discount is capped when focus leaves the box. For example, "150" becomes "100".
        ' Negative values cannot be typed, so no lower clamp is needed.
        If Val(TxtDiscountCash.Text) > 100 Then
            TxtDiscountCash.Text = 100
        End If
    End Sub

    Private Sub TxtDiscountCash_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscountCash.TextChanged

    End Sub

    Private Sub TxtMobile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMobile.TextChanged

    End Sub

    Private Sub BtnPrintCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintCard.Click
        BTNPRINTEDCARD()
    End Sub

    Private Sub BtnArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArchive.Click
        BTNARCHIVERECORED()
    End Sub
    Public Sub BTNARCHIVERECORED()
        ' Archiving needs a customer code, which is passed to the scanner dialog as the document
        ' number.
        If TxtCustomerNo.Text <> "" Then
            Dim FrmScan As New FrmScanerDoc
            FrmScan.DocNoR = TxtCustomerNo.Text
            FrmScan.FrmR = 8
            FrmScan.ShowDialog()
        End If
    End Sub

    Private Sub TxtTaxNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTaxNo.TextChanged

    End Sub
End Class
