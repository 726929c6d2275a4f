' Handles the job order form's keyboard moves between fields and keeps the remaining balance
' current. It also hands the order to a new sales invoice form, prints a cashier receipt and texts
' the customer. BtnBrowse_Click reads the shared ItemsNo, which GetItemR writes, and clears it
' afterwards. TrasferToInvoice sets the shared BookNo before it shows FrmSalesInvoices. The direct
' print path fills the shared Report and paramFields. BtnSendSMS_Click logs each successful
' message under type 219, and GetDataSendSMS reads those rows back so the user can confirm before
' sending again.
Imports BasicData.ClsMain.Arabic_Convert_Number
Imports Purchases
Imports Accounting
Imports Reports
Imports Classes.ClsMain
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Partial Public Class FrmInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Enter, focus moves to CmbTypeInvoice. On Delete, the fund list is reloaded from MainData
    ''' rows with MFrmValue "0" for the current branch, showing the Arabic or English name according
    ''' to currentLanguage, and the earlier choice is then put back.
    ''' </summary>
    Private Sub CmbFund_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbTypeInvoice.Focus()
            Case Keys.Delete
                ' The selection is saved before the refill so it can be assigned again once the
                ' list has been rebuilt.
                Dim ReValue As Integer = CmbFund.SelectedValue
                ' If currentLanguage is neither value, nothing is reloaded, but the saved value is
                ' still assigned back.
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
                End If
                CmbFund.SelectedValue = ReValue
        End Select
    End Sub

    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.Delete
                ' The search dialog opens in mode "26". A NOR of "0" means nothing was picked, so
                ' the current salesman stays selected.
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "26"
                Frm.ShowDialog()
                If Frm.NOR = "0" Then
                Else
                    CmbNameSalesman.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Stores an item number in the shared ItemsNo, which BtnBrowse_Click checks after its search
    ''' dialog closes. The function declares no return type and returns nothing.
    ''' </summary>
    Function GetItemR(ItemNoR As String)
        ItemsNo = ItemNoR
    End Function
    ''' <summary>
    ''' An empty ItemsNo after the dialog closes means no item was chosen. Otherwise the number goes
    ''' into CmbItemNo and CmbItemNo_Leave runs as though the user had left the field. ItemsNo is
    ''' then cleared so a later cancelled search does not reuse the old number.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim Frm As New BasicData.FrmSearchItems
        Frm.GETITEMSNO("SIn", CmbItemNo.Text)
        Frm.ShowDialog()
        If ItemsNo = "" Then
        Else
            CmbItemNo.Text = ItemsNo
            CmbItemNo_Leave(sender, e)
            ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub
    Private Sub BtnBrowse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnBrowse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitName.Focus()
        End Select
    End Sub
    Private Sub BtnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTransfer.Click
        TrasferToInvoice()
    End Sub
    ''' <summary>
    ''' GetReturnNo runs first, and an empty TxtID stops the transfer. While BtnTransfer is enabled,
    ''' the code looks for an invoice with FrmValue "9" whose BookingID is this order number, in the
    ''' same branch and financial year. If one exists, the user must confirm; the default button is
    ''' No. An already open FrmSalesInvoices blocks the transfer and is brought to the front
    ''' instead.
    ''' </summary>
    Function TrasferToInvoice()
        Try
            GetReturnNo()
            If TxtID.Text = "" Then
                Exit Function
            End If
            If BtnTransfer.Enabled = True Then
                ' Val turns an empty lookup into 0, so CodeNumber becomes "0" and no prompt
                ' appears. If the lookup returns 125, CodeNumber is "125" and that number is shown
                ' in the question.
                Dim CodeNumber As String = Val(Clsmain.GetEnter10("AllInvoices", "InvoiceID", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValue", "9", "BookingID", TxtInvoiceNo.Text))
                If CodeNumber <> "0" Then
                    Dim C As String = MessageBox.Show(Clsmain.GetMsg("QuTrnsferBook") & CodeNumber & vbCrLf & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If C = vbYes Then
                    Else
                        Exit Function
                    End If
                End If
                Dim Book As New FrmSalesInvoices()
                ' The stored width for "Sales" is used unless it is "0", in which case the form
                ' keeps its designed width.
                If Not Clsmain.GetSizeWForm("Sales") = "0" Then Book.Width = Clsmain.GetSizeWForm("Sales")
                ' The new Book has not been shown yet, so it is not in OpenForms; only a form
                ' opened earlier matches here.
                For Each F As Form In Application.OpenForms
                    If F.Name.Equals("FrmSalesInvoices") Then
                        F.BringToFront()
                        MessageBox.Show(Clsmain.GetMsg("SalesInvoiceFound"), Clsmain.GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                Next
                ' BookNo is assigned before Show, so the order ID is already in the shared value
                ' when the invoice form opens.
                BookNo = TxtID.Text
                Book.MdiParent = Me.MdiParent
                Book.Show()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function
    ''' <summary>
    ''' This only acts while BtnSave is enabled. With index 0, the fund can be chosen freely when
    ''' CashierPosID is "0". Otherwise the fund is locked to CashierPosID, which is assigned only
    ''' when X is False or no fund is shown. Any other index zeroes the payment and disables the
    ''' fund.
    ''' </summary>
    Private Sub CmbTypeInvoice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        Try
            If Not BtnSave.Enabled Then Exit Sub
            If CmbTypeInvoice.SelectedIndex = 0 Then
                If CashierPosID = "0" Then
                    CmbFund.Enabled = True
                Else
                    If X = False Or CmbFund.Text = "" Then
                        CmbFund.SelectedValue = CashierPosID
                    End If
                    CmbFund.Enabled = False
                End If
            Else
                TxtPayment.Text = 0
                CmbFund.Enabled = False
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter goes to the customer list when it is enabled, and otherwise skips to the mobile field.
    ''' </summary>
    Private Sub TimeBook_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TIBook.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbNameCustomers.Enabled = True Then
                    CmbNameCustomers.Focus()
                Else
                    TxtMobile.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtMobile_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMobile.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtAddress.Focus()
        End Select
    End Sub
    Private Sub TxtAddress_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAddress.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' The salesman list is skipped when it is disabled, and focus goes straight to the
                ' item number.
                If CmbNameSalesman.Enabled = True Then
                    CmbNameSalesman.Focus()
                Else
                    CmbItemNo.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Runs when any of the four totals changes: remaining = totals + tax + loan − payment, rounded
    ''' to 2 places. Each text passes through GetDisNo before Val, and the result passes through
    ''' GetDis. For example, 100 + 15 + 20 − 50 gives 85.
    ''' </summary>
    Private Sub TxtPayment_TextChanged(sender As Object, e As EventArgs) Handles TxtPayment.TextChanged, TxtTotals.TextChanged, TxtLoan.TextChanged, TxtTaxTotal.TextChanged
        TxtRemain.Text = Clsmain.GetDis(Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) + Val(Clsmain.GetDisNo(TxtTaxTotal.Text)) + Val(Clsmain.GetDisNo(TxtLoan.Text)) - Val(Clsmain.GetDisNo(TxtPayment.Text)), 2))
    End Sub
    Private Sub BtnCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashier.Click
        BTNPRINTEDC()
    End Sub
    ''' <summary>
    ''' Prints the receipt for TxtID, taking rows of ViewAllInvoice_InvoiceDetails whose ProductItem
    ''' is '0'. When the "ChprintCashier" setting is "False", the report opens in a preview form.
    ''' Otherwise the data set is filled here and sent straight to the printer named by
    ''' "printcashier". Errors on either path are shown in a message box.
    ''' </summary>
    Private Sub BTNPRINTEDC()
        Try
            If TxtID.Text = "" Then
                Exit Sub
            End If


            ' Only the exact text "False" selects the preview; any other value, including an empty
            ' one, prints directly.
            If Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChprintCashier") = "False" Then

                Dim SqlCashier As String = ""
                Dim RepD As New DSReport
                Dim InvoiceCodeValue As Long
                ' A non-numeric ID ends the preview path with no message. The invariant-culture
                ' formatting keeps the number as plain digits inside the SQL text.
                If Not Long.TryParse(TxtID.Text, InvoiceCodeValue) Then
                    Exit Sub
                End If
                SqlCashier = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & InvoiceCodeValue.ToString(Globalization.CultureInfo.InvariantCulture) & " and ProductItem='0'"
                Dim NameReport As String = ""
                Dim CompDataR As String = ""
                If currentLanguage = "ar-Sa" Then
                    NameReport = Application.StartupPath & "\SalesInvoicesCashBook.rpt"
                    CompDataR = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbCrLf & Clsmain.GetCampanyData()
                ElseIf currentLanguage = "en-Us" Then
                    NameReport = Application.StartupPath & "\SalesInvoicesCashBookEng.rpt"
                    CompDataR = Clsmain.GetEnter2("CompanyInformation", "CINameEng") & vbCrLf & Clsmain.GetCampanyData()
                End If
                Dim RepDesign As New ClsReport
                RepDesign.SetvaluesForReport(SqlCashier, RepD, NameReport, "ViewAllInvoice_InvoiceDetails")
                Dim ReportForm As New FrmMainReport
                ' The footer comes from the "CashierFooter" setting, the same value the direct
                ' print path puts into Per2.
                Dim Footer As String = Clsmain.GetRegValue(Clsmain.GetApplicationName, "CashierFooter")
                ReportForm.GetValue3(11, CompDataR, Footer)
                ReportForm.Show()
            Else
                Dim SqlCashier As String = ""
                Dim Conn As New SqlConnection
                Conn.ConnectionString = SqlConstring
                Dim Repd As New DSReport
                SqlCashier = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and ProductItem='0'"
                Dim adp As New SqlDataAdapter(SqlCashier, Conn)
                ' The direct path sends the ID text as a parameter, so it does not apply the
                ' numeric check used in the preview path.
                adp.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
                adp.Fill(Repd, "ViewAllInvoice_InvoiceDetails")
                ' Phone and fax append the branch's own values. The image is the branch image when
                ' it is not null, and the company image otherwise. The VAT number falls back to
                ' the company's only when the branch value is an empty string.
                SqlCashier = "SELECT CompanyCode,CountryID,CityID," & "Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=@BranchID) as Phone," & "Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=@BranchID) as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) else CIImage End  as CIImage," & "CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb," & "Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID)='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID) End as CIVATNo " & "FROM ViewCompanyData"

                ' Both adapters share Conn. SqlDataAdapter.Fill opens and closes a closed
                ' connection itself, so it is never opened here.
                Dim adp1 As New SqlDataAdapter(SqlCashier, Conn)
                adp1.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
                adp1.Fill(Repd, "ViewCompanyData")
                Dim Name_ReportV As String = ""
                Dim Name_RField As String = ""
                Dim Per2 As String = ""
                If currentLanguage = "ar-Sa" Then
                    Name_ReportV = Application.StartupPath & "\SalesInvoicesCashBook.rpt"
                    Name_RField = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbCrLf & Clsmain.GetCampanyData()
                ElseIf currentLanguage = "en-Us" Then
                    Name_ReportV = Application.StartupPath & "\SalesInvoicesCashBookEng.rpt"
                    Name_RField = Clsmain.GetEnter2("CompanyInformation", "CINameEng") & vbCrLf & Clsmain.GetCampanyData()
                End If

                Per2 += Clsmain.GetRegValue(Clsmain.GetApplicationName, "CashierFooter")

                Report.Load(Name_ReportV)
                Report.SetDataSource(Repd)
                ' Per is set to 0, Per1 to the company heading and name, and Per2 to the footer.
                paramFields = Report.DataDefinition.ParameterFields
                SetParameter(paramFields, "Per", 0)
                SetParameter(paramFields, "Per1", Name_RField)
                SetParameter(paramFields, "Per2", Per2)
                ' Any error while setting User is swallowed, so the receipt still prints.
                Try
                    SetParameter(paramFields, "User", UserNameEnter)
                Catch ex As Exception

                End Try
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier")
                ' One collated copy is printed; in Crystal Reports, a start and end page of 0
                ' prints every page.
                Report.PrintToPrinter(1, True, 0, 0)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    Private Sub TxtNetItems_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNetItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Works back from a tax-inclusive net amount to the unit price without tax, and only when the
    ''' field is editable. For example, a net of 115 at 15% gives tax 115 − 115/1.15 = 15, and with
    ''' a quantity of 2 the price is (115 − 15)/2 = 50. A quantity of zero or less sets the price to
    ''' 0.
    ''' </summary>
    Private Sub TxtNetItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNetItems.Leave
        If TxtNetItems.ReadOnly = False Then
            If Val(TxtQty.Text) > 0 Then
                Dim NetsW As String = Math.Round(Val(TxtNetItems.Text), 3)
                Dim ISTax As String = Math.Round((Val(NetsW) - (Val(NetsW) / ((Val(TxtTaxPerItem.Text) * 0.01) + 1))), 3)
                Dim PrWithOutTax As String = Math.Round((Val(NetsW) - Val(ISTax)) / Val(TxtQty.Text), 3)
                ' Setting 0 first means the final assignment always changes the text, so
                ' TextChanged fires even when the price itself is the same.
                TxtPrice.Text = 0
                TxtPrice.Text = Math.Round(Val(PrWithOutTax), 3)
            Else
                TxtPrice.Text = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the log rows of type 219 for this branch and order number, the type under which
    ''' BtnSendSMS_Click records each sent message. Each row becomes one line with the user name,
    ''' creation date and time, and the lines are joined with CRLF. An empty result means no earlier
    ''' message was logged.
    ''' </summary>
    Public Function GetDataSendSMS() As String
        Dim TR As String = ""
        Using Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim sqlCmd As New SqlCommand
        sqlCmd.Connection = Conn
        sqlCmd.CommandText = "Select * from ViewAllTranUser where BranchID=@BranchID and No=@No and TypeForm=219"
        sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
        sqlCmd.Parameters.AddWithValue("@No", TxtInvoiceNo.Text)
        Dim data As SqlDataReader
        data = sqlCmd.ExecuteReader
        While data.Read
            If TR = "" Then
                TR = "المستخدم : " & data.Item("UserName").ToString & " | التاريخ : " & data.Item("DateCreate").ToString & " " & data.Item("TimeCreate").ToString
            Else
                TR = TR & vbCrLf & "المستخدم : " & data.Item("UserName").ToString & " | التاريخ : " & data.Item("DateCreate").ToString & " " & data.Item("TimeCreate").ToString
            End If
        End While
        data.Close()
        End Using
        Return TR
    End Function
    ''' <summary>
    ''' Exits without sending when there is no internet connection, when the mobile number is blank,
    ''' or when CloseOrder is empty. If earlier sends are logged, they are listed and the user must
    ''' confirm before another message goes out.
    ''' </summary>
    Private Sub BtnSendSMS_Click(sender As Object, e As EventArgs) Handles BtnSendSMS.Click

        If Clsmain.ConnectToInternet() = False Then
            MessageBox.Show(Clsmain.GetMsg("InterntNotfoundN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If TxtMobile.Text.Trim = "" Then
            Exit Sub
        End If
        If Not CloseOrder = "" Then
            Dim TrUser As String = GetDataSendSMS()
            Dim C As String = ""
            If TrUser = "" Then
            Else

                C = MessageBox.Show(Clsmain.GetMsg("SendSMS") & vbCrLf & TrUser & vbCrLf & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                If C = vbYes Then
                Else
                    Exit Sub
                End If
            End If
            ' The button is disabled while the message is sent so a second click cannot send it
            ' twice.
            BtnSendSMS.Enabled = False
            ' The text is CloseOrder followed by a line with the order number. The mobile number
            ' passes through CheckMobileCustomer first.
            Dim Result As String = Clsmain.SendMobile(Clsmain.CheckMobileCustomer(TxtMobile.Text), CloseOrder & vbCrLf & "رقم الطلب :" & TxtInvoiceNo.Text, "C")
            ' Only a result of "1" is logged, so a failed send leaves no record and will not
            ' trigger the confirmation next time.
            If Result = "1" Then
                Clsmain.SaveAllTransfer("إرسال رسالة للعميل أمر عمل", 219, 0, TxtInvoiceNo.Text, BranchID)
            End If
            BtnSendSMS.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Shows the balance, for this branch and financial year, of the account linked to the chosen
    ''' fund in MainData. The text turns white when GetBalanceAcc returns True and navy otherwise.
    ''' </summary>
    Private Sub CmbFund_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbFund.SelectionChangeCommitted
        If CmbFund.SelectedValue Is Nothing Then
            LblCustomerBalance.Text = 0
        Else
            Dim AccID As String = Clsmain.GetEnter4("MainData", "MAccID", "MDCode", CmbFund.SelectedValue)
            LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", AccID, "BranchID", BranchID, "FinancialID", FinancialID)))
            If Clsmain.GetBalanceAcc(AccID, PermissionStringAcc) = True Then
                LblCustomerBalance.ForeColor = Color.White
            Else
                LblCustomerBalance.ForeColor = Color.Navy

            End If
        End If
    End Sub
    ''' <summary>
    ''' Does the same balance lookup as the fund handler, but through the customer's account in
    ''' ProviderCustomers. Errors are swallowed, so a failed lookup leaves the label unchanged.
    ''' </summary>
    Private Sub CmbNameCustomers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameCustomers.SelectedIndexChanged
        Try
            If CmbNameCustomers.SelectedValue Is Nothing Then
                LblCustomerBalance.Text = 0
            Else
                Dim AccID As String = Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue)
                LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", AccID, "BranchID", BranchID, "FinancialID", FinancialID)))
                If Clsmain.GetBalanceAcc(AccID, PermissionStringAcc) = True Then
                    LblCustomerBalance.ForeColor = Color.White
                Else
                    LblCustomerBalance.ForeColor = Color.Navy

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick
    End Sub

    ''' <summary>
    ''' Opens the item card for the clicked row only when no edit is under way (BtnSave disabled),
    ''' the user holds permission 22, and a row is current.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled Then Exit Sub
        If Not ClsPer.HasPermission(PermissionString, 22) Then Exit Sub
        If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
        Dim Item As New BasicData.FrmItems
        Item.MdiParent = Me.MdiParent
        Item.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
        Item.Show()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' With an empty item field, Enter keeps focus there; otherwise it moves to the unit. Delete
    ''' with text present opens the all-items search. A chosen item fills the number, the name and
    ''' WareID, then selects the batch through SelectedValue. An empty choice returns focus to the
    ''' item field.
    ''' </summary>
    Private Sub CmbItemNoMr_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNoMr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                If CmbItemNoMr.Text.Trim = "" Then
                    CmbItemNoMr.Focus()
                Else
                    CmbUnitNameMr.Focus()
                End If


            Case Keys.Delete
                If Not CmbItemNoMr.Text.Trim = "" Then
                    Dim Frm As New BasicData.FrmSearchItemsAll
                    Frm.GETITEMSNO("", CmbItemNoMr.Text)
                    Frm.ShowDialog()
                    If Frm.ItemSearchNo.Trim = "" Then
                        CmbItemNoMr.Focus()
                    Else
                        CmbItemNoMr.Text = Frm.ItemSearchNo
                        CmbItemNameMr.Text = Frm.ItemSearchName
                        WareID = Frm.WareSearchNo
                        CmbUnitNameMr.Focus()
                        CmbItemNoMr.SelectedValue = Frm.BacthSearchNo
                    End If
                End If
        End Select
    End Sub

End Class
