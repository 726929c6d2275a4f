' Loads system settings, fills the cost-center list, shows a stored purchase invoice (FrmValue 12)
' with its payment details, and decides which toolbar buttons stay enabled. When the form is shown
' it reads the user's permission strings, then opens the invoice passed in DocNoR, starts a new
' record from OrderNo, or moves to the last record. Showing an invoice runs LoadDispayInvoices,
' which reads the header and then calls GetDataInvoice, SetThisFormPermissions, GetReturnNo and
' PostDone in that order. SetThisFormPermissions sets the buttons from permissions, the later
' steps can only disable Edit and Delete, and PostDone then sets the security label from what is
' left. Many steps swallow exceptions silently.
Imports Classes.ClsClasses
Imports BasicData.ClsBasicData
Imports Accounting.ClsAccJournals
Imports Accounting.ClsAccounts
Imports Inventory_Stocks.ClsSItems

Partial Public Class FrmPurchaseInvoices
    Inherits Form

    ''' <summary>
    ''' Reads only the first SettingSystem row into form-level fields, then sets the decimal format
    ''' of the five price columns. If there is no row, the fields keep their earlier values and the
    ''' columns still get a format.
    ''' </summary>
    Public Sub GetSetting()
        Dim Command As SqlClient.SqlCommand
        Dim SearchConnection As New SqlClient.SqlConnection()
        SearchConnection.ConnectionString = SqlConstring
        Command = New SqlClient.SqlCommand()
        Command.Connection = SearchConnection
        SearchConnection.Open()
        Command.CommandText = "SELECT * FROM  SettingSystem"
        Dim Reader As SqlClient.SqlDataReader
        Reader = Command.ExecuteReader
        If Reader.Read() Then
            CalnderID = Val(Reader("TypeCalendarNo"))
            TypeIn = Val(Reader("TypeIn"))
            UpdatePr = (Reader("UpdatePirce"))
            BounsTax = Reader("ChTaxBounsPurch").ToString
            PostDayNo = Val(Reader("DayNoEditInvoice").ToString)
            ChangeUserNo = (Reader("ChangeUserDoc"))
            Price3 = Reader("PriceDeci")
            ' The decimal count is the length of the PriceDeci text minus two. For example "0.000"
            ' has 5 characters, so Price3D is 3 and the columns use "N3".
            Price3D = (Val(Len(Price3)) - 2)
        End If
        Command.Dispose()
        Reader.Close()
        SearchConnection.Close()

        ' Runs even when no settings row was read, so it uses whatever Price3D already holds.
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("PriceF").DefaultCellStyle.Format = "N" & Price3D
    End Sub

    ''' <summary>
    ''' Reads a color name from the SettingColor row with ID 5 and converts it with ColorConverter.
    ''' A missing row or an unknown name raises an error that is caught, so the current BackColor
    ''' stays.
    ''' </summary>
    Sub BGCOLOR()
        Try
            Dim clr As New ColorConverter
            BackColor = clr.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "5"))
        Catch ex As Exception
        End Try
    End Sub

    Sub FillComboBoxes()
        Dim ds As DataSet = New DataSet()
        ' Keeps only entries whose MDCode is not used as PerNo by any other entry of the same kind
        ' and branch. BranchID is concatenated into the SQL text.
        Dim filterString As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, ds, filterString, "2")
        ' Starts with value 0, the same value LoadDispayInvoices sets when an invoice has no
        ' CostCenterID.
        CmbCostCenter.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Mirrors horizontally only the direct children of panels that sit directly on the form. For
    ''' example, in a panel 500 wide, a control with Left 20 and Width 100 moves to Left
    ''' 500-(20+100)=380. Deeper controls keep their place inside their own parent.
    ''' </summary>
    Sub flipflop()
        ' FOR EACH PANEL
        For Each ctrlPanel As Control In Me.Controls
            If TypeOf ctrlPanel Is Panel Then
                ' FOR EACH ROOT CONTROL ON THE PANEL TO FLIP
                For Each ctrlRoot As Control In ctrlPanel.Controls
                    ctrlRoot.Location = New Point(Val(ctrlPanel.Width - (ctrlRoot.Left + ctrlRoot.Width)), ctrlRoot.Top)
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Asks for confirmation only while Save is enabled; any answer other than Yes cancels the
    ''' close.
    ''' </summary>
    Private Sub FrmReturnSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim result As String
        If btnSave.Enabled = True Then
            result = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If result = vbYes Then
            Else
                e.Cancel = True

            End If


        End If
    End Sub

    ''' <summary>
    ''' Recurses depth-first and disables every TextBox and ComboBox under root. CmbPayments is
    ''' disabled at each level of the recursion, even when it is not under root.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then DirectCast(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then DirectCast(ctrl, ComboBox).Enabled = False
        Next
        CmbPayments.Enabled = False
    End Sub

    ''' <summary>
    ''' Mirror of EnableFalseTextBox. At each level, when X is True and invoice type index 1 is
    ''' selected, CmbPayments is kept disabled after the general enabling.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then DirectCast(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then DirectCast(ctrl, ComboBox).Enabled = True
        Next
        If X = True Then
            If CmbTypeInvoice.SelectedIndex = 1 Then CmbPayments.Enabled = False
        End If

    End Sub

    Private Sub CmbNameProvider_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameProvider.GotFocus
        ' Switches the keyboard layout to match the interface language; any other language value
        ' leaves the layout unchanged.
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

   
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbNameProvider.KeyDown, CmbTypeInvoice.KeyDown, CmbFund.KeyDown, TxtProvNo.KeyDown
        ' Suppressing Enter stops the key press from reaching these five controls as input.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub FrmPurchaseInvoices_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The permission strings must be loaded before any step below enables buttons from them.
        PermissionString = CStr(Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID))
        PermissionStringAcc = CStr(Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID))

        BTNENABLEDTRUE()

        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "12", LisNo, DocNoR, PermissionString)
        ' Setting LisNo.Text selects the item whose text matches DocNoR. If nothing matches, the
        ' text differs or TxtID stays empty, so the user gets a message and the last record is
        ' shown instead.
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
            ' The order matters: the last record is loaded first, then a new record is started and
            ' filled from the quotation in OrderNo.
            If OrderNo <> "" Then
                BTNLASTRECORD()
                NEWRECORD()
                LoadDispaQuotation()
            Else
                BTNLASTRECORD()
            End If

        End If
        ' Both hand-over values are cleared so the next time the form is shown it follows the
        ' normal path.
        OrderNo = ""
        DocNoR = ""
    End Sub

    ''' <summary>
    ''' ArchiveFiles runs last, so it overrides any buttons the permission steps inside
    ''' LoadDispayInvoices enabled.
    ''' </summary>
    Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When FYear is set, every editing button is locked and the high-security label is shown,
    ''' whatever the permissions allow.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear Then
            btnUndo.Enabled = False
            btnSave.Enabled = False
            btnNew.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            ToolStripMenuItem7.Enabled = False
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
    End Sub

    ''' <summary>
    ''' Each button is enabled exactly when the matching permission number is in PermissionString,
    ''' so this overwrites any earlier button states.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        btnNew.Enabled = ClsPer.HasPermission(PermissionString, 187)
        btnEdit.Enabled = ClsPer.HasPermission(PermissionString, 188)
        btnDelete.Enabled = ClsPer.HasPermission(PermissionString, 189)
        btnPrint.Enabled = ClsPer.HasPermission(PermissionString, 190)


        btnBrows.Enabled = ClsPer.HasPermission(PermissionString, 19)
        btnFind.Enabled = ClsPer.HasPermission(PermissionString, 70)
        'AdjInvoices
        ToolStripMenuItem13.Enabled = ClsPer.HasPermission(PermissionString, 714)
        'New
        ToolStripMenuItem7.Enabled = ClsPer.HasPermission(PermissionString, 187)
        'ChangeFund
        ToolStripMenuItem10.Enabled = ClsPer.HasPermission(PermissionString, 36)
        'ChangeNo
        ToolStripMenuItem9.Enabled = ClsPer.HasPermission(PermissionString, 41)
        'AproveOrderNoManager
        ToolStripMenuItem14.Enabled = ClsPer.HasPermission(PermissionString, 33)
        'MoveAccount
        ToolStripMenuItem15.Enabled = ClsPer.HasPermission(PermissionString, 34)
        'DeleteAccount
        ToolStripMenuItem16.Enabled = ClsPer.HasPermission(PermissionString, 30)
        'ClearPayment
        ToolStripMenuItem17.Enabled = ClsPer.HasPermission(PermissionString, 31)
        'ChangeAccountToCash
        ToolStripMenuItem18.Enabled = ClsPer.HasPermission(PermissionString, 291)
        'ChangeAccountToPurchase
        ToolStripMenuItem8.Enabled = ClsPer.HasPermission(PermissionString, 303)

        ' The item net total can be typed in only with permission 608.
        If ClsPer.HasPermission(PermissionString, 608) Then
            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If


        ' Without permission 785, an invoice with a copy count above zero cannot be printed again.
        If Not ClsPer.HasPermission(PermissionString, 785) Then
            If Val(LblCopyNo.Text) > 0 Then
                btnPrint.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the adjustment type and document number so that the Shown handler can open that
    ''' invoice; it must be called before the form is shown. It returns Nothing.
    ''' </summary>
    Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo

    End Function

    Private Sub LoadDispayInvoices()
        ' Any error here, such as a stored PayType or UpdatePrice index outside the combo range,
        ' skips all remaining fields and the permission steps with no message; edit and delete
        ' are then locked.
        Try
            Dim AccNo As String = ""
            Dim SearchConnection As New SqlClient.SqlConnection()
            SearchConnection.ConnectionString = SqlConstring
            SearchConnection.Open()
            Dim Command As SqlClient.SqlCommand
            Dim Reader As SqlClient.SqlDataReader
            Command = New SqlClient.SqlCommand()
            Command.Connection = SearchConnection
            Dim Paytype As Short = 0

            ' The subquery adds up Amount plus TaxAmountExp of the TypeFrm 12 expenses linked to
            ' this invoice. ExAm is NULL when there are none, and Val turns it into 0 below. Only
            ' InvoiceCode is passed as a parameter.
            Command.CommandText = "Select *,(Select Sum(Amount+TaxAmountExp) as D from ExpensesPurchase_Sales where InvoiceID=AllInvoices.InvoiceCode and BranchID=AllInvoices.BranchID and TypeFrm=12) as ExAm from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=12 and InvoiceCode=@InvoiceCode"
            Command.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Reader = Command.ExecuteReader
            If Reader.Read Then
                LblID.Text = Reader("InvoiceCode").ToString()
                TxtID.Text = Reader("InvoiceCode").ToString()
                TxtInvoiceNo.Text = Reader("InvoiceID").ToString()
                DTInvoice.Text = Reader("DateGr").ToString()

                TxtNote.Text = Reader("Note").ToString()
                TxtTime.Text = Reader("TimeIN").ToString()

                CmbTypeInvoice.SelectedIndex = Reader("PayType").ToString()

                ' A zero PrCuID takes the provider name straight from CustomerName, shows a
                ' balance of 0 and sets ProTax to "1".
                If Reader("PrCuID").ToString() <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameProvider.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", Reader("PrCuID").ToString())
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameProvider.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", Reader("PrCuID").ToString())
                    End If
                    ' Both lookups use CmbNameProvider.SelectedValue, so they rely on setting Text
                    ' having selected the matching provider. The balance comes from the provider's
                    ' AccID in this branch and financial year.
                    LblProviderBalance.Text = Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", Val(Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameProvider.SelectedValue)), "BranchID", BranchID, "FinancialID", FinancialID))
                    ' ProTax is the count of rows that mark this provider as taxable.
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameProvider.SelectedValue))
                Else
                    ProTax = "1"
                    CmbNameProvider.SelectedValue = 0
                    CmbNameProvider.Text = Reader("CustomerName").ToString()
                    LblProviderBalance.Text = 0
                End If

                CmbFund.SelectedValue = CInt(Val(Reader("CashierID").ToString()))

                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(Reader("TotalInv").ToString()), 2))
                TxtDiscountAmount.Text = Math.Round(Val(Reader("DiscountInv").ToString()), 2)
                TxtTaxTotal.Text = Math.Round(Val(Reader("TaxAmount").ToString()), 2)
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(Reader("NetInv").ToString()), 2))
                TxtExAmount.Text = Clsmain.GetDis(Math.Round(Val(Reader("ExAm").ToString()), 2))
                ' Rounds the balance that either branch above produced.
                LblProviderBalance.Text = Clsmain.GetDis(Math.Round(Val(LblProviderBalance.Text), 2))

                TxtProvNo.Text = Reader("ProvInvNo").ToString()
                DtProvdDate.Text = Reader("ProvInvDate").ToString()
                CmbUpdatePrice.SelectedIndex = Reader("UpdatePrice").ToString()
                ' UpdatePrice is called only after the stored UpdatePrice index is selected.
                UpdatePrice()
                CmbPayments.SelectedIndex = Val(Reader("QutationID").ToString())

                CmbCostCenter.SelectedValue = CInt(Val(Reader("CostCenterID").ToString()))

                TxtOrderNo.Text = Val(Reader("OrderPurchase").ToString())
                TaxNoPr = Reader("PCTaxNo").ToString()
                LblCopyNo.Text = Val(Reader("CopyNo").ToString())

                UserOldNo = Reader("UserID").ToString()
                PostGaid(Reader("UserID").ToString())
            End If

            ' The reader is closed before the follow-up steps, which open their own connections.
            Reader.Close()
            SearchConnection.Close()

            ' Runs after the header is read because these steps use the loaded invoice number, ID
            ' and copy count.
            GetDataInvoice()
            MaxBalanceProvider()
            FillGridAdju()
            SUMTotal()
            SetThisFormPermissions()
            GetReturnNo()
            PostDone()

        Catch ex As Exception
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End Try
    End Sub

    Sub GetDataInvoice()
        Try
            Dim SearchConnection As New SqlClient.SqlConnection()
            SearchConnection.ConnectionString = SqlConstring
            Dim Command As SqlClient.SqlCommand
            Command = New SqlClient.SqlCommand()
            Command.Connection = SearchConnection
            SearchConnection.Open()
            ' Reads the payment row stored under FrmValue 2. A null CurrencyID or Transfer becomes
            ' 1.
            Command.CommandText = "Select CheckNo,CheckDate,CardNoCustomer,MobileCustomer,AddressCustomer,isnull(CurrencyID,1) as CurrencyID,isnull(Transfer,1) as Transfer,NetInvFc from AllInvoicesDetailsPayment  where BranchID = " & BranchID & " and FinancialID=" & FinancialID & "  and InvoiceCode=@InvoiceCode and FrmValue=2"
            Command.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)

            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader
            If Reader.Read Then

                TxtCheckNo.Text = Reader("CheckNo").ToString()
                DtCheck.Text = Reader("CheckDate").ToString()
                NewCardNo = Reader("CardNoCustomer").ToString()
                NewMobiePr = Reader("MobileCustomer").ToString()
                NewAddrePr = Reader("AddressCustomer").ToString()

                CmbCurr.SelectedValue = CInt(Val(Reader("CurrencyID").ToString()))
                TxtPriceTransfer.Text = Math.Round(Val(Reader("Transfer").ToString()), 4)
            Else

                ' When there is no payment row, the default currency is applied and the customer
                ' extras are cleared; the check fields keep their earlier values.
                GetCurrencyDefult()
                NewCardNo = ""
                NewMobiePr = ""
                NewAddrePr = ""
            End If
            Reader.Close()
            SearchConnection.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Compares dates as "yyyy/MM/dd" text, which sorts the same as the dates. For example, with
    ''' PostDayNo 5 an invoice locks Edit and Delete from the sixth day after its date.
    ''' </summary>
    Sub PostDone()
        Dim D As String
        Dim D2 As String
        D = Format(Now, "yyyy/MM/dd")
        D2 = Format(DateAdd("d", CInt(PostDayNo), DTInvoice.Text), "yyy/MM/dd")
        If D > D2 Then
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If
        ' Without permission 342, a posted invoice (a nonzero post number) can be neither edited
        ' nor deleted.
        If Not ClsPer.HasPermission(PermissionString, 342) Then
            If ClsMain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 12) <> 0 Then

                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
        End If

        ' The label shows low security when Delete is still allowed, medium when only Edit is
        ' allowed, and high otherwise.
        If btnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = System.Drawing.Color.Pink
        ElseIf btnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
    End Sub
    ''' <summary>
    ''' Puts the journal post number and the invoice user's name in the title. Journal browsing is
    ''' enabled only for posted invoices, and nothing changes while the invoice number is empty.
    ''' </summary>
    Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim PostG As String = ClsMain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 12)
                If PostG <> 0 Then
                    Me.Text = Clsmain.GetMsg("PurchaseInvoice") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & PostG & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    Me.btnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("PurchaseInvoice") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    Me.btnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = PostG
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Looks up the highest return invoice (FrmValue 13) that refers to this invoice number, with
    ''' single quotes doubled. Any result other than "0" locks Edit and Delete. The function always
    ''' returns an empty string.
    ''' </summary>
    Function GetReturnNo()
        Dim ReturNo
        ReturNo = ""
        LblReturnInNo.Text = Clsmain.MaxAccount("Select Max(InvoiceID) from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=13 and ReturnInvoiceID='" & Replace(TxtInvoiceNo.Text, "'", "''") & "'")
        If LblReturnInNo.Text = "0" Then
        Else
            btnDelete.Enabled = False
            btnEdit.Enabled = False
        End If

        Return ReturNo
    End Function

End Class
