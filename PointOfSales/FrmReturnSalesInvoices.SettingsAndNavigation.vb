' Drives a return-sales-invoice window: it loads system settings and lookup lists, moves through
' the branch's saved return invoices, and shows the selected one. The list box LisNo holds one
' item per invoice, and its SelectedValue is the invoice code. GetInvoiceShow copies that code
' into TxtID, and both LoadDispayInvoices and FillGridAdju filter on TxtID. The Shown handler must
' run first, because it loads PermissionString and fills LisNo. It then opens either the document
' stored earlier through GetTypeAddj or the last record. Every navigation button changes
' LisNo.SelectedIndex and then reloads through GetInvoiceShow.
Imports System.Data.SqlClient

Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the first SettingSystem row into shared fields, then applies the money format to
    ''' four grid columns. The column formats are set after the reader is closed, so if no row
    ''' exists they use whatever Price3D already held.
    ''' </summary>
    Public Sub GetSetting()
        Dim ObjConnection As New SqlConnection
        Dim ObjCommand As SqlCommand
        Dim ObjDrD As SqlDataReader
        ObjConnection.ConnectionString = SqlConstring
        ObjCommand = New SqlCommand
        ObjCommand.Connection = ObjConnection
        If ObjConnection.State = ConnectionState.Closed Then ObjConnection.Open()
        ObjCommand.CommandText = ("SELECT * FROM  SettingSystem")
        ObjDrD = ObjCommand.ExecuteReader
        If ObjDrD.Read Then
            CalnderID = Val(ObjDrD("TypeCalendarNo"))
            PriceSalesman = Val(ObjDrD("SalesmanPrice"))
            PostDayNo = Val(ObjDrD("DayNoEditInvoice").ToString)
            ChangeUserNo = (ObjDrD("ChangeUserDoc"))
            Price3 = (ObjDrD("PriceDeci"))
            ' Price3D is the length of the stored price setting minus two. For example, if
            ' PriceDeci reads "0.000", its length is 5, so Price3D is 3 and the columns below
            ' format as "N3".
            Price3D = Val(Len(Price3)) - 2

        End If
        ObjCommand.Dispose()
        ObjDrD.Close()
        ObjConnection.Close()
        ' "N" plus the digit count gives a standard numeric format with group separators, so "N3"
        ' shows 1,234.500.
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub
    ''' <summary>
    ''' Runs for every formatted cell and recolours the S cell of that row dark blue with white
    ''' text. Any exception from the column or row lookup is swallowed so grid painting continues.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            DGVINVOICE(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Takes the colour name from the SettingColor row with ID 2. If the stored text cannot be
    ''' converted, the exception is swallowed and the form keeps its current colour.
    ''' </summary>
    Public Sub BGCOLOR()
        Dim cc As New ColorConverter
        Try
            Me.BackColor = cc.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "2"))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills three combo boxes through one shared DataSet. Setting SelectedValue to 0 after each
    ''' fill leaves no real entry chosen until an invoice is loaded.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim DataSet As New DataSet()
        Dim strSql As String
        strSql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where  BranchID=" & BranchID & ""
        Clsmain.filldataset(Me.CmbNameSalesman, DataSet, strSql, "2")
        CmbNameSalesman.SelectedValue = 0
        ' Lists only cost centres of the current branch (MFrmValue 5) whose code no row of the
        ' same kind uses as its PerNo.
        strSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(Me.CmbCostCenter, DataSet, strSql, "2")
        CmbCostCenter.SelectedValue = 0
        ' Both display columns get the same car type and plate text, so the car list reads the
        ' same in either language.
        strSql = "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
        Clsmain.filldataset(Me.CmbCarName, DataSet, strSql, "2")
        CmbCarName.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Asks DocmentPost for the entry number posted for this invoice (document type 10). A nonzero
    ''' number gives a "posted" title and enables BtnBrowseGaid; zero gives the "not posted" title
    ''' and disables it. Both cases store the number and user in labels that the click handlers
    ''' below read. Nothing happens when no invoice number is loaded.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim Gaid As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 10)
                If Gaid <> 0 Then

                    Me.Text = Clsmain.GetMsg("RSalesInvoice") & " " & "| " & Clsmain.GetMsg("PostInvoice") & " : " & Gaid & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else

                    Me.Text = Clsmain.GetMsg("RSalesInvoice") & " " & "| " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = Gaid
                LblUserNo.Text = UserIDR
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the posted entry in FrmMovementsEntry as a sibling MDI child. It does nothing when the
    ''' label holds "0" (not posted) or the user lacks permission 44.
    ''' </summary>
    Private Sub LblGaidNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text = "0" Then Exit Sub
        If Not ClsPer.HasPermission(PermissionString, 44) Then Exit Sub
        Dim FrmGaidingGrid As New Accounting.FrmMovementsEntry
        FrmGaidingGrid.GetTypeAddj(0, LblGaidNo.Text)
        FrmGaidingGrid.MdiParent = Me.MdiParent
        FrmGaidingGrid.Show()

    End Sub
    ''' <summary>
    ''' Opens the per-user transaction report filtered to this invoice number with form type 17, but
    ''' only for a nonzero user and with permission 477.
    ''' </summary>
    Private Sub LblUserNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text = "0" Then Exit Sub
        If Not ClsPer.HasPermission(PermissionString, 477) Then Exit Sub
        Dim All As New BasicData.FrmReportOfAllTransUser
        All.FrmTypeID = 17
        All.FrmInINo = TxtInvoiceNo.Text
        All.MdiParent = Me.MdiParent
        All.Show()
    End Sub

    ''' <summary>
    ''' Applies field-level permissions. Without 639 the price is locked and the price list
    ''' disabled; with it, only the price text is unlocked and CmbPrice's enabled state is left as
    ''' it was. Without 285 the return type is forced to index 0 and cannot be changed.
    ''' </summary>
    Public Sub PriceType()
        If Not ClsPer.HasPermission(PermissionString, 639) Then
            CmbPrice.Enabled = False
            TxtPrice.ReadOnly = True
        Else
            TxtPrice.ReadOnly = False

        End If
        If ClsPer.HasPermission(PermissionString, 608) Then
            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If

        If Not ClsPer.HasPermission(PermissionString, 285) Then
            CmbTypeReturn.Enabled = False
            CmbTypeReturn.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. PermissionString must be loaded before LisNo is filled and before any
    ''' invoice load runs SetThisFormPermissions.
    ''' </summary>
    Private Sub FrmReturnSalesInvoices_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "10", LisNo, DocNoR, PermissionString)
        ' DocNoR is set only when GetTypeAddj was called before showing. An empty value falls
        ' through to the newest record.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR.ToString
            TxtID.Text = LisNo.SelectedValue
            ' Assigning LisNo.Text selects an item only when that text exists. This check confirms
            ' the requested document was found and has an ID; otherwise the user is told and the
            ' last record is shown.
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            BTNLASTRECORD()
        End If


        ' DocNoR is cleared so the requested document is not looked up again.
        DocNoR = ""
        Me.CmbNameCustomers.Enabled = False
    End Sub
    ''' <summary>
    ''' The order is load, then counter, then archive lock. ArchiveFiles must run after
    ''' LoadDispayInvoices because SetThisFormPermissions there re-enables the edit buttons. Errors
    ''' are swallowed, leaving the previous display.
    ''' </summary>
    Public Sub GetInvoiceShow()
        Try

            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()

        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    ''' <summary>
    ''' Each navigation routine changes the list selection and reloads. RecordCount disables the
    ''' buttons that would move before index 0 or past the last item.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex -= 1
        GetInvoiceShow()
    End Sub

    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex += 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' Updates the "x of n" label and the navigation buttons. Despite their names, IsFirst means a
    ''' record exists before the current one and IsLast means one exists after it. For example, with
    ''' 5 items at index 0, the label reads position 1 of 5, First and Previous are disabled, and
    ''' Next and Last are enabled. An empty list clears the form.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim IsFirst As Boolean = False
            Dim IsLast As Boolean = False
            Dim RowCount As Integer = LisNo.Items.Count
            Dim RowIndex As Integer = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & RowIndex.ToString & Clsmain.GetMsg("ToN") & RowCount.ToString
            If LisNo.SelectedIndex > 0 Then IsFirst = True
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then IsLast = True

            BtnFirst.Enabled = IsFirst
            BtnPrevious.Enabled = IsFirst
            BtnNext.Enabled = IsLast
            BtnLast.Enabled = IsLast
            If RowCount = 0 Then
                CLEARDATA()
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the header row whose InvoiceCode equals TxtID for the current branch, financial year
    ''' and form value 10. The grid, totals and permission steps after the reader still run when no
    ''' row matches, so an unknown code shows an empty grid. The connection is disposed in Finally
    ''' even when an error is swallowed.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Dim ObjConnection As New SqlConnection
        Try
            Dim Nosalesfrom As String = ""
            Dim ObjCommand As SqlCommand
            Dim ObjDrD As SqlDataReader
            ObjConnection.ConnectionString = SqlConstring
            If ObjConnection.State = ConnectionState.Closed Then ObjConnection.Open()
            ObjCommand = New SqlCommand
            ObjCommand.Connection = ObjConnection
            Dim IDNo As Short = 0
            ObjCommand.CommandText = ("Select * from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=10 and InvoiceCode=@InvoiceCode")
            ObjCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            ObjDrD = ObjCommand.ExecuteReader
            If ObjDrD.Read Then
                TxtID.Text = ObjDrD("InvoiceCode").ToString
                TxtInvoiceNo.Text = ObjDrD("InvoiceID").ToString
                DTInvoice.Text = ObjDrD("DateGr").ToString
                TxtNote.Text = ObjDrD("Note").ToString
                TxtTime.Text = ObjDrD("TimeIN").ToString
                CmbPrice.SelectedIndex = ObjDrD("PriceID").ToString
                CmbTypePay.SelectedIndex = Val(ObjDrD("TypeReturn").ToString)
                CmbTypeInvoice.SelectedIndex = ObjDrD("PayType").ToString
                ' A nonzero PrCuID marks a registered customer. The name comes from the
                ' language-specific column, the balance from the customer's account, and ProTax
                ' from the customer's Taxable flag. Otherwise the stored free-text name is used,
                ' ProTax is 1 and the balance is 0.
                If ObjDrD("PrCuID").ToString <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameCustomers.Text = (Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", ObjDrD("PrCuID").ToString))
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = (Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", ObjDrD("PrCuID").ToString))
                    End If
                    ' This relies on setting CmbNameCustomers.Text having already moved
                    ' SelectedValue to that customer.
                    Me.LblCustomerBalance.Text = Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", Val(Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue)), "BranchID", BranchID, "FinancialID", FinancialID))
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue))
                Else
                    ProTax = 1
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = ObjDrD("CustomerName").ToString
                    LblCustomerBalance.Text = 0
                End If

                ' The customer's branches must be loaded before the stored branch (the QutationID
                ' column) is selected, or the selection would find no item.
                FillCustomerBranch(ObjDrD("PrCuID").ToString)
                ' CInt(Val(...)) turns an empty or null column into 0, which leaves the combo with
                ' no real selection.
                CmbBranchCustomer.SelectedValue = CInt(Val(ObjDrD("QutationID").ToString))
                CmbFund.SelectedValue = CInt(Val(ObjDrD("CashierID").ToString))
                CmbNameSalesman.SelectedValue = CInt(Val(ObjDrD("SalesManCode").ToString))
                TxtSalesmanNo.Text = ObjDrD("ProvInvNo").ToString
                DTSalesman.Text = ObjDrD("ProvInvDate").ToString
                CmbCostCenter.SelectedValue = CInt(Val(ObjDrD("CostCenterID").ToString))
                CmbCarName.SelectedValue = CInt(Val(ObjDrD("CarID").ToString))
                ' Totals are rounded to two decimals. Only the total and net amounts go through
                ' GetDis for display.
                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(ObjDrD("TotalInv").ToString), 2))
                TxtDiscountAmount.Text = Math.Round(Val(ObjDrD("DiscountInv").ToString), 2)
                TxtTaxTotal.Text = Math.Round(Val(ObjDrD("TaxAmount").ToString), 2)
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(ObjDrD("NetInv").ToString), 2))
                ' The balance set above is rounded and formatted again here, for both the
                ' registered-customer and the free-text case.
                LblCustomerBalance.Text = Clsmain.GetDis(Math.Round(Val(LblCustomerBalance.Text), 2))
                CmbTypeReturn.SelectedIndex = ObjDrD("UpdatePrice").ToString
                TxtInvoiceSalesNo.Text = ObjDrD("ReturnInvoiceID").ToString
                TxtTaxNo.Text = ObjDrD("PCTaxNo").ToString
                LblCopyNo.Text = Val(ObjDrD("CopyNo").ToString)
                LblSalesInNo.Text = ObjDrD("ReturnInvoiceID").ToString
                TxtPoint.Text = Val(ObjDrD("CustPoint").ToString)
                ' UserOldNo keeps the creator's ID, and PostGaid puts that user's name in the
                ' window title.
                UserOldNo = ObjDrD("UserID").ToString
                PostGaid(ObjDrD("UserID").ToString)
            End If
            ObjCommand.Dispose()
            ObjDrD.Close()
            ObjConnection.Close()
            ' These run after the reader is closed. SetThisFormPermissions depends on
            ' CmbTypeInvoice and LblCopyNo, which were filled above.
            FillGridAdju()
            SUMTotal()
            FillData()
            CmbPrice.Enabled = False
            SetThisFormPermissions()
            PostDone()
        Catch ex As Exception
        Finally
            ObjConnection.Dispose()
        End Try
    End Sub

    Private Sub BtnFirst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' Turns all four navigation buttons off or on together, without regard to the current
    ''' position.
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
    ''' When FYear is set, all editing buttons are disabled. Otherwise their current state is left
    ''' unchanged.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each button or menu item follows its own permission code. ToolStripMenuItem3 is also
    ''' disabled whenever the invoice type index is 0. Without permission 784, an invoice already
    ''' printed (CopyNo above 0) cannot be printed again.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 175)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 176)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 177)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 178)
        BtnCashier.Enabled = ClsPer.HasPermission(PermissionString, 593)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 67)
        ToolStripMenuItem2.Enabled = ClsPer.HasPermission(PermissionString, 36)
        ToolStripMenuItem1.Enabled = ClsPer.HasPermission(PermissionString, 41)
        TSDeliveryReport.Enabled = ClsPer.HasPermission(PermissionString, 359)
        ToolStripMenuItem3.Enabled = ClsPer.HasPermission(PermissionString, 76)
        If CmbTypeInvoice.SelectedIndex = 0 Then
            ToolStripMenuItem3.Enabled = False
        End If
        If Not ClsPer.HasPermission(PermissionString, 337) Then LblProfit.Text = "****"


        If Not ClsPer.HasPermission(PermissionString, 784) Then
            If Val(LblCopyNo.Text) > 0 Then
                BtnPrint.Enabled = False
            End If
        End If


    End Sub
    ''' <summary>
    ''' Called before the form is shown. The Shown handler reads DocNoR to decide which document to
    ''' open.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    ''' <summary>
    ''' Rebinds the detail grid to the lines of the invoice in TxtID. A batch is appended to the
    ''' item name, so item "Milk" with batch "B1" shows "Milk # B1". The command builder lets Ad
    ''' write changes in TbD back to the database. TbD is cleared first so rows from the previous
    ''' invoice do not remain.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim NameCmbItemNameD As String = ""
        If currentLanguage = "ar-Sa" Then
            NameCmbItemNameD = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            NameCmbItemNameD = "ItemNameEng"
        End If
        Ad = New SqlDataAdapter("Select  ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & NameCmbItemNameD & " else " & NameCmbItemNameD & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,EmployeeID,ItemSpID,SpecialNo as SNo,SpeciaQty as QuantityS,SpeciaPrice as PriceS,SpeciaState as St,StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD

    End Sub
    ''' <summary>
    ''' Discount boxes accept digits, '.', backspace and '%' (codes 48–57, 46, 8 and 37). Every
    ''' other key is swallowed.
    ''' </summary>
    Private Sub TxtDiscountItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountAmount.KeyPress, TxtDiscountItems.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Exit Sub
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Exit Sub
        ElseIf (Asc(e.KeyChar) = 37) Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Quantity, price and tax boxes accept the same keys as the discount boxes except '%'.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtBounsQty.KeyPress, TxtPrice.KeyPress, TxtNetItems.KeyPress, TxtTaxPerItem.KeyPress, TxtTaxItem.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Exit Sub
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' On a unit change, the unit's fill quantity is reloaded. Return type index 1 prices the item
    ''' from the current price list (index 5 means customer-specific) and resets the discount. Any
    ''' other type takes price, tax and discount from the original sales invoice in
    ''' TxtInvoiceSalesNo (type "9").
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        If CmbTypeReturn.SelectedIndex = 1 Then
            If CmbPrice.SelectedIndex = 5 Then
                TxtPrice.Text = Math.Round(Val(Clsmain.PricsCustomerItems(Me.CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CmbNameCustomers.SelectedValue)), 3)
            Else
                TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CmbPrice.SelectedIndex)), 3)
            End If
            TxtDiscountItems.Text = 0
        Else
            TxtPrice.Text = Math.Round(Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "9", "PR")), 3)
            TxtTaxPerItem.Text = Math.Round(Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "9", "V")), 3)
            ' The DR value is applied as a percentage of quantity times the price just set. For
            ' example, DR 10, quantity 2 and price 50 give 10 × (2 × 50 × 0.01) = 10.
            TxtDiscountItems.Text = Math.Round(Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "9", "DR")) * (Val(Me.TxtQty.Text) * Val(Me.TxtPrice.Text) * 0.01), 3)
        End If

    End Sub
End Class
