' Shows saved invoices with FrmValue 8 from AllInvoices, lets the user step between them, and
' fills the line grid for the one shown. On Shown it loads permissions, fills LisNo with invoice
' codes, then does one of three things: shows the requested document (DocNoR), starts a new record
' copied from the invoice PurchNo via FillPurchase, or jumps to the last record. Each navigation
' step sets LisNo.SelectedIndex and calls GetInvoiceShow, which loads the header, loads the lines
' into the shared table TbD through the adapter Ad, then refreshes the counter and the archive
' lock. BtnSave.Enabled acts as the "editing" flag for the close, double-click and cell-click
' handlers. PriceType masks price boxes, and grid formatting copies that mask from TxtPrice.
Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class FrmQuotations
    Inherits System.Windows.Forms.Form

    '//////////////////////////////////////////////Form Closing//////////////////////////////////////////
    Private Sub FrmReturnSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' An enabled Save button means an edit is open, so closing asks for confirmation; Yes lets
        ' the close go on, and No sets e.Cancel.
        If BtnSave.Enabled = True Then
            Dim result As String
            ' The DialogResult is stored as text of its numeric value and compared back as a
            ' number by VB's loose conversion.
            result = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If result = Windows.Forms.DialogResult.Yes Then
                Exit Sub
            Else
                e.Cancel = True

            End If
        End If

    End Sub
    '//////////////////////////////////////////////
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' The item card opens only when no edit is open and the user holds permission 22.
        If BtnSave.Enabled = True Then Exit Sub
        If (ClsPer.HasPermission(PermissionString, 22) = False) Then Exit Sub
        If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
        Dim st As New BasicData.FrmItems
        st.MdiParent = Me.MdiParent
        st.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
        st.Show()
    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' The grid mask follows TxtPrice's PasswordChar set by PriceType. Each character
            ' becomes an asterisk, so length is kept, e.g. "12.500" shows as "******".
            If TxtPrice.PasswordChar = "*" Then
                If Me.DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price") Or Me.DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails") Then
                    If (Not e.Value Is Nothing) Then
                        e.Value = New String("*", e.Value.ToString().Length)
                    End If
                End If
            End If

            ' Runs on every formatting event and recolours the S cell of the formatted row; any
            ' failure, such as a missing column, is swallowed by the empty Catch.
            DGVINVOICE(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Indexes 1 and 2 select cost and average price (the same mapping FillPurchase uses), and
    ''' those are masked unless permission 344 is held. With that permission the method exits
    ''' without clearing any mask already set.
    ''' </summary>
    Public Sub PriceType()
        '//////////////////////////////////////////////////////////
        If CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 1 Then
            If ClsPer.HasPermission(PermissionString, 344) = True Then Exit Sub
            '//////////////////////////////////////////////////////////////////////////////////////
            TxtPrice.PasswordChar = "*"
            '//////////////////////////////////////////////////////////////////////////////////////
            TxtTotals.PasswordChar = "*"
            '//////////////////////////////////////////////////////////////////////////////////////
            TxtNet.PasswordChar = "*"
            '//////////////////////////////////////////////////////////////////////////////////////
            TxtNetItems.PasswordChar = "*"
        Else
            '//////////////////////////////////////////////////////////////////////////////////////
            TxtPrice.PasswordChar = ""
            '//////////////////////////////////////////////////////////////////////////////////////
            TxtTotals.PasswordChar = ""
            '//////////////////////////////////////////////////////////////////////////////////////
            TxtNet.PasswordChar = ""
            '//////////////////////////////////////////////////////////////////////////////////////
            TxtNetItems.PasswordChar = ""
        End If
        '//////////////////////////////////////////////////////////
    End Sub
    Private Sub FrmQuotations_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Both permission strings are read for this user and branch first, because BTNENABLEDTRUE
        ' and the list fill below depend on PermissionString.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ' Fills LisNo with the InvoiceCode values (InvoiceID as value) of FrmValue 8 invoices in
        ' this branch, filtered with the user's permission string.
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "8", LisNo, DocNoR, PermissionString)
        ' DocNoR is set by GetTypeAddj before the form is shown and asks for one document to be
        ' opened directly.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            ' Setting LisNo.Text selects the matching item only if the code is in the list;
            ' otherwise Text or SelectedValue won't match, so a message is shown and the last
            ' record is loaded.
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            ' PurchNo asks for a new record built from another invoice's lines: load the last
            ' record, start a new one, then copy the lines.
            If PurchNo.ToString <> "" Then
                BTNLASTRECORD()
                NEWRECORD()
                FillPurchase()
            Else
                BTNLASTRECORD()
            End If
        End If
        ' Both request values are cleared so later code doesn't act on them again.
        DocNoR = ""
        PurchNo = ""
    End Sub


    Private Sub FillPurchase()
        Dim Pric1, PriceX, NameofItem As String
        PriceX = ""
        Pric1 = ""
        ' Chooses the column for OtherPrice from PriceSalesman: 0 sales, 1 cost, 2 average, 3
        ' minimum sales, 4 wholesale; any other value leaves it empty.
        If PriceSalesman = 0 Then
            PriceX = "UnitSalesPrice"
        ElseIf PriceSalesman = 1 Then
            PriceX = "UnitPriceCost"
        ElseIf PriceSalesman = 2 Then
            PriceX = "UnitPriceAverage"
        ElseIf PriceSalesman = 3 Then
            PriceX = "UnitMinSalesPrice"
        ElseIf PriceSalesman = 4 Then
            PriceX = "UnitWholePrice"
        End If
        '////////////////////////////////////////////////////////////////////////////////////////////////////////
        If CmbPrice.SelectedIndex = 0 Then
            Pric1 = "UnitSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 1 Then
            Pric1 = "UnitPriceCost"
        ElseIf CmbPrice.SelectedIndex = 2 Then
            Pric1 = "UnitPriceAverage"
        ElseIf CmbPrice.SelectedIndex = 3 Then
            Pric1 = "UnitMinSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 4 Then
            Pric1 = "UnitWholePrice"
        End If
        NameofItem = ""
        ' The item name column depends on the exact culture string; any other language leaves
        ' NameofItem empty.
        If currentLanguage = "ar-Sa" Then
            NameofItem = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            NameofItem = "ItemNameEng"
        End If
        Dim PuDate1, PriceNew, PriceNew1 As String
        ' These correlated subqueries take current prices for the item, unit and branch from
        ' UnitsItems instead of the source invoice's stored prices; CostPrice always uses the
        ' average price.
        PriceNew = "(Select " & Pric1 & " from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=@BranchID)"
        PuDate1 = "(Select UnitPriceAverage from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=@BranchID)"
        PriceNew1 = "(Select  " & PriceX & " from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=@BranchID)"
        ' Bonus, totals, discount, tax and net start at 0 and are worked out in the loop below.
        ' AmountVan is read as the tax percentage, column names come from the fixed mappings
        ' above, and values are passed as parameters.
        Ad = New SqlClient.SqlDataAdapter("Select  ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & NameofItem & " else " & NameofItem & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,0 as QuantityBouns,QuantityFull,Round(" & PriceNew & ",3) as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails," & PuDate1 & " as CostPrice," & PriceNew1 & " as OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,AmountVan as TaxPerItem, EmployeeID,ItemSpID,StatsTax,SpeciaQty from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", PurchNo)
        ' The command builder lets Ad generate insert, update and delete commands from this
        ' select, so TbD can be saved through Ad later.
        cmd = New SqlCommandBuilder(Ad)
        ' TbD is shared with FillGridAdju, so it is cleared before each fill to avoid mixing rows.
        TbD.Clear()
        Ad.Fill(TbD)
        '////////////////////////////////////////////////////////////////////////////////////
        For v As Integer = 0 To TbD.Rows.Count - 1

            ' Example: Quantity 3 and Price 12.5 give TotalDetails 37.5; with TaxPerItem 15,
            ' TaxDetails is 37.5 × 0.15 = 5.625 and NetDetails is 43.125.
            TbD.Rows(v)("TotalDetails") = Math.Round(Val(TbD.Rows(v).Item("Quantity")) * Val(TbD.Rows(v).Item("Price")), 3)
            TbD.Rows(v)("TaxDetails") = Math.Round(Val(TbD.Rows(v).Item("TotalDetails")) * Val(TbD.Rows(v).Item("TaxPerItem") * 0.01), 3)
            TbD.Rows(v)("NetDetails") = Math.Round(Val(TbD.Rows(v).Item("TotalDetails")) + Val(TbD.Rows(v).Item("TaxDetails")), 3)
        Next v
        '//////////////////////////////////////////////////////////////////////////////////
        DGVINVOICE.DataSource = TbD
        ' Totals and entry fields are refreshed only after the grid is bound to the computed rows.
        SUMTotal()
        FillData()

    End Sub
    '//////////////////////////////////////////////////////////////////////////////////////////////////
    Sub GetInvoiceShow()
        ' The header must load first because it resets TxtID; any exception ends the display
        ' silently, leaving controls partly filled.
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Sub ArchiveFiles()
        ' With FYear set, every editing button is disabled; this runs after RecordCount, so the
        ' navigation buttons stay usable.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Each button maps to its own permission number in PermissionString.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 167)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 168)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 169)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 170)
        BtnTransfer.Enabled = ClsPer.HasPermission(PermissionString, 171)
        BtnBrows.Enabled = ClsPer.HasPermission(PermissionString, 18)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 65)
    End Sub

    ''' <summary>
    ''' Only stores the two values that the Shown handler reads; nothing is returned.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub LoadDispayInvoices()
        Dim SCon As New SqlConnection
        Try

            SCon.ConnectionString = SqlConstring
            SCon.Open()
            Dim SCmd As New SqlCommand
            SCmd.Connection = SCon
            ' FinancialID also filters here, so a code outside the current financial year reads no
            ' row and leaves the header as it was. The grid still loads, because FillGridAdju
            ' filters only by InvoiceCode.
            SCmd.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=8 and InvoiceCode=@InvoiceCode"
            SCmd.Parameters.AddWithValue("@BranchID", BranchID)
            SCmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            SCmd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim Datareader As SqlDataReader
            Datareader = SCmd.ExecuteReader
            If Datareader.Read Then
                TxtID.Text = Datareader("InvoiceCode").ToString
                TxtInvoiceNo.Text = Datareader("InvoiceID").ToString
                DTInvoice.Text = Datareader("DateGr").ToString
                TxtNote.Text = Datareader("Note").ToString
                TxtTime.Text = Datareader("TimeIN").ToString

                ' SelectedIndex is assigned from text by implicit conversion; a non-numeric value
                ' throws and the Catch reports it.
                CmbPrice.SelectedIndex = Datareader("PriceID").ToString
                CmbTypeInvoice.SelectedIndex = Datareader("PayType").ToString
                ' A non-zero PrCuID means a registered customer: the name is looked up in the
                ' current language and ProTax comes from the Taxable count. Zero means a typed-in
                ' customer name with ProTax "1".
                If Datareader("PrCuID").ToString <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", Datareader("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", Datareader("PrCuID").ToString)
                    End If
                    ' This relies on setting Text just above to have selected the customer, so
                    ' that SelectedValue holds its ID.
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue))
                Else
                    ProTax = "1"
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = Datareader("CustomerName").ToString
                End If
                CmbFund.SelectedValue = CInt(Val(Datareader("CashierID").ToString))
                CmbNameSalesman.SelectedValue = CInt(Val(Datareader("SalesManCode").ToString))
                DTEndDate.Text = Datareader("DateEnd").ToString
                ' Header amounts are rounded to 2 decimals, while line amounts in the grid keep 3.
                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(Datareader("TotalInv").ToString), 2))
                TxtDiscountAmount.Text = Math.Round(Val(Datareader("DiscountInv").ToString), 2)
                TxtTaxTotal.Text = Math.Round(Val(Datareader("TaxAmount").ToString), 2)
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(Datareader("NetInv").ToString), 2))
                ' The invoice's saving user is kept in UserOldNo and also passed to PostGaid.
                UserOldNo = Datareader("UserID").ToString
                PostGaid(Datareader("UserID").ToString)
            End If
            ' The reader is closed before the lines load; FillGridAdju opens its own connection
            ' through the adapter.
            Datareader.Close()
            FillGridAdju()
            SUMTotal()
            FillData()
            ' The price type is locked once a saved invoice is shown.
            CmbPrice.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            ' Dispose in Finally closes the connection on both success and error.
            SCon.Dispose()
        End Try
    End Sub



    Private Sub FillGridAdju()
        Dim NameofItem As String
        NameofItem = ""
        If currentLanguage = "ar-Sa" Then
            NameofItem = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            NameofItem = "ItemNameEng"
        End If
        ' Unlike FillPurchase, this reads the stored price, totals, discount and tax exactly as
        ' saved, with no branch filter.
        Ad = New SqlClient.SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then  " & NameofItem & " else " & NameofItem & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,EmployeeID,ItemSpID,StatsTax,SpeciaQty from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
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
        ' The first and previous buttons are enabled by RecordCount only when such a move exists.
        LisNo.SelectedIndex = 0
        GetInvoiceShow()

    End Sub
    Private Sub BTNPREVIETRECORD()
        ' Stepping back from index 0 is prevented only because RecordCount disables BtnPrevious
        ' there.
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()

    End Sub
    Private Sub BTNNEXTRECORD()
        ' Likewise BtnNext is disabled on the last item, so the index stays inside the list.
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()

    End Sub
    Private Sub BTNLASTRECORD()
        ' On an empty list this sets index -1, clearing the selection; RecordCount then shows
        ' position 0 of 0 and calls CLEARDATA.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()

    End Sub
    ''' <summary>
    ''' Example: 5 codes with index 2 selected shows "3" of "5" and enables all four buttons; at
    ''' index 4 Next and Last are disabled.
    ''' </summary>
    Private Sub RecordCount()
        Dim AllowMoveFirst As Boolean = False
        Dim AllowMoveLast As Boolean = False
        Dim CurrentPosition As Integer
        Dim AllPositin As Integer
        Try
            AllPositin = LisNo.Items.Count
            CurrentPosition = LisNo.SelectedIndex + 1

            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") + CurrentPosition.ToString + Clsmain.GetMsg("ToN") + AllPositin.ToString
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If (LisNo.SelectedIndex > 0) Then AllowMoveFirst = True
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If (LisNo.SelectedIndex < LisNo.Items.Count - 1) Then AllowMoveLast = True
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            BtnFirst.Enabled = AllowMoveFirst
            BtnPrevious.Enabled = AllowMoveFirst
            BtnNext.Enabled = AllowMoveLast
            BtnLast.Enabled = AllowMoveLast
            If (AllPositin = 0) Then
                CLEARDATA()
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' Turns off all four navigation buttons together.
    ''' </summary>
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub
    ''' <summary>
    ''' Turns all four back on without checking position, so RecordCount must run afterwards for
    ''' correct limits.
    ''' </summary>
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
    Private Sub TxtDiscountItems_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountItems.KeyPress
        ' Allows digits (48–57), '.' (46), backspace (8) and '%' (37) in the discount box; every
        ' other key is swallowed by setting Handled.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        End If
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        If Asc(e.KeyChar) = 37 Then
            Exit Sub
        End If
        e.Handled = True
    End Sub
    Private Sub TxtQty_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress, TxtNetItems.KeyPress, TxtTaxItem.KeyPress, TxtTaxPerItem.KeyPress, TxtBounsQty.KeyPress
        ' Same filter as the discount box but without '%', shared by the quantity, price, net, tax
        ' and bonus boxes.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        End If
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        e.Handled = True
    End Sub

    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted

        ' Fills the unit quantity from UnitsItems, then the price: price type 5 uses the
        ' customer's own item price, and any other type passes its index to PricsItems.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        If CmbPrice.SelectedIndex = 5 Then
            TxtPrice.Text = Math.Round(Val(Clsmain.PricsCustomerItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CmbNameCustomers.SelectedValue)), 3)
        Else
            TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CmbPrice.SelectedIndex)), 3)
        End If
    End Sub

    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Dim result, BatchNo, ItmID As String
        ' Exceptions are swallowed, so a click on a header row (RowIndex -1) or a missing cell
        ' just does nothing.
        Try
            If BtnSave.Enabled = True Then
                ' DeleteROW holds the clicked row index as text; RemoveAt converts it back to a
                ' number.
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString

                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    result = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If result = Windows.Forms.DialogResult.Yes Then
                        ' ItemID and BatchNo are read before RemoveAt changes CurrentRow, then
                        ' passed to DeleteMulteRows to remove any matching rows left.
                        ItmID = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString

                        BatchNo = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        DeleteMulteRows(DGVINVOICE, ItmID, BatchNo)

                        SUMTotal()
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                    End If
                Else
                    ' Any other column loads the row into the entry fields. The item is set and
                    ' validated before its unit, the unit handler sets a catalogue price, and that
                    ' price is then overwritten with the row's stored price.
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))

                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))

                    ' The batch list depends on the warehouse, so it is filled after the warehouse
                    ' is selected and before the batch is chosen.
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString

                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                    TxtBounsQty.Text = DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value.ToString
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                    TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 3)
                    TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 3)
                    TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 3)
                    SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                    NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                    EmpID = DGVINVOICE.CurrentRow.Cells("EmployeeID").Value.ToString
                    TxtQty.Focus()
                End If
            End If
            '/////////////////////////////////////////////////////////////////////////////////////////////////////////
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                EmpID = DGVINVOICE.CurrentRow.Cells("EmployeeID").Value.ToString
                Dim FrmInv As New FrmInvoiceSerialNo
                If BtnSave.Enabled = True Then
                    FrmInv.DGVINVOICE.ReadOnly = False
                    FrmInv.TxtNote.ReadOnly = False
                    FrmInv.BtnSave.Enabled = True
                    FrmInv.CmbEmpName.Enabled = True
                    FrmInv.DGVINVOICE.AllowUserToAddRows = True

                Else
                    FrmInv.DGVINVOICE.ReadOnly = True
                    FrmInv.TxtNote.ReadOnly = True
                    FrmInv.BtnSave.Enabled = False
                    FrmInv.CmbEmpName.Enabled = False
                    FrmInv.DGVINVOICE.AllowUserToAddRows = False

                End If
                FrmInv.IID = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                FrmInv.ShowDialog()
                FrmInv.Dispose()
                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                DGVINVOICE.CurrentRow.Cells("EmployeeID").Value = EmpID
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
                Exit Sub
            End If
            '/////////////////////////////////////////////////////////////////////////////////////
        Catch ex As Exception
        End Try
    End Sub
End Class
