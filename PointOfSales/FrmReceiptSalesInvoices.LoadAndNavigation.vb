' Loads saved invoices of form value 20 into a Windows Forms screen and lets the user step through
' them with first, previous, next and last buttons. Load fills the combo boxes for the current
' language and reads the currency and price-decimal settings. Shown then fetches the user's
' permission string, fills the invoice list LisNo, and displays either a requested document or the
' last entry. Every display goes through GetInvoiceShow, which copies LisNo's selected value into
' TxtID and reads the header, payment row and detail lines. It then recomputes totals, button
' permissions and navigation state, so TxtID must hold the code before any of those readers run.
Imports System.Data.SqlClient

Partial Public Class FrmReceiptSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Confirmation is asked only while BtnSave is enabled. The DialogResult is kept in a String
    ''' and compared with vbYes through implicit conversion. No is the default button, so pressing
    ''' Enter keeps the form open.
    ''' </summary>
    Private Sub FrmReceiptSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True Then
            Dim Msg As String
            Msg = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If Msg = vbYes Then
            Else
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the direct children of each Panel placed on the form: the new Left is the panel
    ''' width minus the old right edge. For example, width 500 with Left 20 and Width 100 gives Left
    ''' 380. Controls outside panels, or nested deeper, keep their positions.
    ''' </summary>
    Sub flipflop()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is Panel Then
                For Each c As Control In ctrl.Controls
                    c.Location = New Point(Val(ctrl.Width - (c.Left + c.Width)), c.Top)
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' LblBrCode and LblBrCode1 both show the branch code. The lookup lists are filled in the
    ''' language's own name columns.
    ''' </summary>
    Private Sub FrmReceiptSalesInvoices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo
        LblBrCode1.Text = BranchCodeNo

        ' Only "en-Us" triggers mirroring. Any other language value skips these three fills
        ' entirely.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            flipflop()
        End If

        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)

        ' Setting SelectedIndex to 0 assumes CmbPrice and CmbTypeInvoice already contain items.
        FillComboBoxes()
        CmbPrice.SelectedIndex = 0
        CmbTypeInvoice.SelectedIndex = 0
        GetCyrrency()
        Me.GetSetting()
    End Sub

    ''' <summary>
    ''' Reads the first SettingSystem row. The length of PriceDeci sets the number of decimals shown
    ''' for money columns.
    ''' </summary>
    Public Sub GetSetting()
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand
        cmd.Connection = con
        Dim read As SqlClient.SqlDataReader = Nothing
        Try
            con.Open()
            cmd.CommandText = "SELECT * FROM  SettingSystem"
            read = cmd.ExecuteReader
            If read.Read Then
                PriceSalesman = Val(read("SalesmanPrice"))
                ChangeUserNo = read("ChangeUserDoc")
                Price3 = read("PriceDeci")
                ' For example, a PriceDeci of "0.000" has length 5, which gives 3 decimals and the
                ' format "N3".
                Price3D = Val(Len(Price3)) - 2
            End If
        Finally
            cmd.Dispose()
            If read IsNot Nothing Then read.Close()
            con.Close()
        End Try
        ' These formats run after the Finally block, so a failed query leaves the grid formats
        ' unchanged because the exception propagates first.
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub
    ''' <summary>
    ''' Takes the first Currency row with LocalOrForiegn = 0 and stores its whole and part names in
    ''' the form's language. There is no Try here, so errors surface to Load.
    ''' </summary>
    Public Sub GetCyrrency()
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand
        cmd.Connection = con
        con.Open()
        cmd.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim read As SqlClient.SqlDataReader
        read = cmd.ExecuteReader
        If read.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = read("CurrencyName")
                PartCurr = read("CurrencyPart")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = read("CurrencyNameEng")
                PartCurr = read("CurrencyPartEng")
            End If
        End If
        cmd.Dispose()
        read.Close()
        con.Close()
    End Sub
    ''' <summary>
    ''' Both lists are filled through Clsmain.filldataset with the same DataSet. Setting
    ''' SelectedValue to 0 selects the entry keyed 0, if one exists.
    ''' </summary>
    Sub FillComboBoxes()
        Dim ds As New DataSet()
        Dim SQLstring As String = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where  BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, ds, SQLstring, "2")
        CmbNameSalesman.SelectedValue = 0
        ' Both display columns receive the same "TypeCar | PlantNo" text, so the car list reads
        ' the same in either language.
        SQLstring = "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
        Clsmain.filldataset(CmbCarName, ds, SQLstring, "2")
        CmbCarName.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Sets the window caption to the delivery label plus the user name found for UserIDR. It does
    ''' this only when an invoice number is loaded, and lookup errors leave the caption unchanged.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Me.Text = Clsmain.GetMsg("DeliveryInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the item card for the current row only in browse mode (BtnSave disabled) and with
    ''' permission 22. The card shares this form's MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) = True Then
                If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
                Dim FrmItem As New BasicData.FrmItems()
                FrmItem.MdiParent = Me.MdiParent
                FrmItem.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                FrmItem.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' While TxtPrice is masked, Price and NetDetails cells show one asterisk per character of the
    ''' raw value's ToString. For example, 12.5 becomes "****".
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If TxtPrice.PasswordChar = "*" Then
                If (DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price")) Or (DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails")) Then
                    If (e.Value IsNot Nothing) Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Without permission 800, the price level and the price box are locked. Price levels 1 and 2
    ''' mask four amount boxes unless the user has permission 344. With 344 on those levels, masks
    ''' set earlier are left in place. Any other level clears the masks.
    ''' </summary>
    Public Sub PerPrice()
        Dim DB As New Classes.ClsPermissions
        If DB.HasPermission(PermissionString, 800) = True Then
        Else
            CmbPrice.Enabled = False
            TxtPrice.ReadOnly = True
        End If
        If CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 1 Then
            If DB.HasPermission(PermissionString, 344) = True Then
            Else
                TxtPrice.PasswordChar = "*"
                TxtTotals.PasswordChar = "*"
                TxtNet.PasswordChar = "*"
                TxtNetItems.PasswordChar = "*"
            End If
        Else
            TxtPrice.PasswordChar = ""
            TxtTotals.PasswordChar = ""
            TxtNet.PasswordChar = ""
            TxtNetItems.PasswordChar = ""
        End If
    End Sub
    ''' <summary>
    ''' The permission string is loaded here rather than in Load. All later permission checks depend
    ''' on it.
    ''' </summary>
    Private Sub FrmReceiptSalesInvoices_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ' Fills LisNo with the branch's form-value 20 invoices. DocNoR and PermissionString are
        ' passed into the fill.
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "20", LisNo, DocNoR, PermissionString)
        ' A document number set through GetTypeAddj is selected by its text. If that text doesn't
        ' match, or has no value, the user is told and the last invoice is shown instead.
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
        ' DocNoR is cleared so a later Shown does not reopen the same document.
        DocNoR = ""
    End Sub
    ''' <summary>
    ''' ArchiveFiles runs last so its disabling overrides the buttons just enabled by
    ''' SetThisFormPermissions. Any error is swallowed.
    ''' </summary>
    Public Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            Me.RecordCount()
            ArchiveFiles()
        Catch ex As Exception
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
        ' At index 0 this would give -1, but RecordCount disables Previous on the first entry.
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        ' An empty list gives -1, which leads RecordCount to clear the form.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' Builds the "From n To m" label and enables each direction only if an entry exists there. For
    ''' example, 5 items at index 0 shows 1 of 5, with First and Previous off and Next and Last on.
    ''' An empty list shows 0 of 0, disables all four buttons and clears the data.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim Fierst As Boolean = False
            Dim Last As Boolean = False
            Dim allrecordcount As Integer = LisNo.Items.Count
            Dim currentrecord As Integer = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & currentrecord.ToString & Clsmain.GetMsg("ToN") & allrecordcount.ToString
            If LisNo.SelectedIndex > 0 Then Fierst = True
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then Last = True
            BtnFirst.Enabled = Fierst
            BtnPrevious.Enabled = Fierst
            BtnNext.Enabled = Last
            BtnLast.Enabled = Last
            If allrecordcount = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads the header row matching the branch, financial year, form value 20 and the code in
    ''' TxtID. The inner Try reports read errors but still runs the follow-up steps.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Dim con As New SqlConnection
        Dim read As SqlClient.SqlDataReader = Nothing
        Try
            con.ConnectionString = SqlConstring
            con.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = con
            cmd.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=20 and InvoiceCode=@InvoiceCode"
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            read = cmd.ExecuteReader
            Try
            If read.Read Then
                TxtID.Text = read("InvoiceCode").ToString()
                TxtInvoiceNo.Text = read("InvoiceID").ToString()
                DTInvoice.Text = read("DateGr").ToString()
                TxtNote.Text = read("Note").ToString()
                TxtTime.Text = read("TimeIN").ToString()
                ' The stored PriceID and PayType values become list indexes through implicit
                ' string conversion.
                CmbPrice.SelectedIndex = read("PriceID").ToString()
                CmbTypeInvoice.SelectedIndex = read("PayType").ToString()
                CmbCarName.SelectedValue = CInt(Val(read("CarID").ToString()))
                ' A non-zero PrCuID means a registered customer, whose name and taxable flag are
                ' looked up. Otherwise ProTax is 1 and the stored CustomerName text is shown.
                If read("PrCuID").ToString() <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", read("PrCuID").ToString())
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", read("PrCuID").ToString())
                    End If
                    ' This uses CmbNameCustomers.SelectedValue, so it depends on the Text
                    ' assignment above having selected the matching item.
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue))
                Else
                    ProTax = 1
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = read("CustomerName").ToString()
                End If
                CmbNameSalesman.SelectedValue = CInt(Val(read("SalesManCode").ToString()))
                ' Totals and net pass through GetDis after rounding to 2 places. Discount and tax
                ' are only rounded.
                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(read("TotalInv").ToString()), 2))
                TxtDiscountAmount.Text = Math.Round(Val(read("DiscountInv").ToString()), 2)
                TxtTaxTotal.Text = Math.Round(Val(read("TaxAmount").ToString()), 2)
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(read("NetInv").ToString()), 2))
                TxtInvoiceSalesNo.Text = read("ReturnInvoiceID").ToString()
                UserOldNo = read("UserID").ToString()
                PostGaid(read("UserID").ToString())
            End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            End Try
            ' GetDataInvoice opens its own connection, so it can run while this reader is still
            ' open.
            GetDataInvoice()
            read.Close()
            con.Close()
            ' Detail lines load before SUMTotal so the totals reflect them. PerPrice runs after
            ' SetThisFormPermissions, so price locking and masking apply on top of the button
            ' states.
            FillGridAdju()
            SUMTotal()
            FillData()
            CmbPrice.Enabled = False
            SetThisFormPermissions()
            PerPrice()
            PostDone()

        Catch ex As Exception
            ' The outer handler only releases the reader and connection, without any message.
            If read IsNot Nothing Then read.Close()
            con.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills TxtNameSale from the payment row with FrmValue 3 for the same code. The box is blank
    ''' when there is no row, and errors are ignored.
    ''' </summary>
    Sub GetDataInvoice()
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            con.Open()
            cmd.CommandText = "Select NameSales from AllInvoicesDetailsPayment " & _
                               " where BranchID = @BranchID and FinancialID=@FinancialID " & _
                               " and InvoiceCode=@InvoiceCode and FrmValue=3"
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim read As SqlClient.SqlDataReader
            read = cmd.ExecuteReader
            If read.Read Then
                TxtNameSale.Text = read("NameSales").ToString()
            Else
                TxtNameSale.Text = ""
            End If
            read.Close()
            con.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' Turns all four navigation buttons off together; the companion below turns them all on.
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
    ''' When FYear is True, every editing button is disabled, leaving the invoice view-only.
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
    ''' Each action button depends on its own permission number.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 355)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 356)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 357)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 358)
        TSDeliveryReport.Enabled = ClsPer.HasPermission(PermissionString, 360)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 359)
    End Sub
    ''' <summary>
    ''' Stores the values Shown reads later. It must be called before the form is shown for DocNoR
    ''' to take effect.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function

    ''' <summary>
    ''' The item label uses the language's name column and appends " # " plus the batch when a batch
    ''' exists. For example, "Soap" with batch "B12" shows as "Soap # B12".
    ''' </summary>
    Private Sub FillGridAdju()
        Dim itemName As String = ""
        If currentLanguage = "ar-Sa" Then
            itemName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            itemName = "ItemNameEng"
        End If
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & itemName & " else " & itemName & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,EmployeeID,StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' The SqlCommandBuilder derives update commands from this select and is kept in cmd for
        ' later saving through Ad.
        cmd = New SqlCommandBuilder(Ad)
        ' TbD is cleared first so refilling does not append rows from the previous invoice.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
    End Sub

#Region "NumOnly"
    ''' <summary>
    ''' Accepts digits, '.', backspace and code 37 ('%'). Every other key is swallowed.
    ''' </summary>
    Private Sub TxtDiscountItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountAmount.KeyPress, TxtDiscountItems.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
        ElseIf (Asc(e.KeyChar) = 37) Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Accepts only digits, '.' and backspace. Repeated dots are not blocked here.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress, TxtBounsQty.KeyPress, TxtTaxItem.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
        Else
            e.Handled = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' On a unit change, the per-unit quantity comes from UnitsItems. The price comes from
    ''' PricsItems for the current price level, rounded to 3 places, so 2.34567 becomes 2.346.
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CmbPrice.SelectedIndex)), 3)
    End Sub

End Class
