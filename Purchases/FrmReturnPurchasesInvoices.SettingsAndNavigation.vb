Imports System.Data.SqlClient
Imports Classes

Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

    Sub GetSetting()
        Dim ConSetting As New SqlConnection
        ConSetting.ConnectionString = SqlConstring
        Dim CmdSetting As New SqlCommand
        CmdSetting.Connection = ConSetting
        ConSetting.Open()
        CmdSetting.CommandText = "SELECT * FROM  SettingSystem"
        Dim RdSetting As SqlDataReader = CmdSetting.ExecuteReader
        If RdSetting.Read Then
            CalnderID = Val(RdSetting("TypeCalendarNo"))
            ' If SettingSystem has no row, these fields keep their earlier values, yet the grid
            ' formats below are still applied with whatever Price3D then holds.
            PostDayNo = Val(RdSetting("DayNoEditInvoice").ToString())
            ChangeUserNo = RdSetting("ChangeUserDoc")
            Price3 = RdSetting("PriceDeci")
            ' The decimal count is the length of the PriceDeci text minus 2. For example, "0.000"
            ' has length 5, which gives 3 and the format "N3" for the four money columns.
            Price3D = Val(Len(Price3)) - 2
        End If
        CmdSetting.Dispose() : RdSetting.Close() : ConSetting.Close()
        ' Price, discount, tax and net columns all share the same decimal count, so changing
        ' PriceDeci changes how every amount in the grid is displayed.
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub
    Sub GetCyrrency()
        '================  LocalOrForiegn ='False' operator Him local Or For  =================
        Dim Con As New SqlConnection
        Con.ConnectionString = SqlConstring
        Dim Cmd As New SqlCommand
        Cmd.Connection = Con
        Con.Open()
        Dim Rd As SqlDataReader = Nothing
        Try
        ' Only the first currency row with LocalOrForiegn = 0 is read. Its name, part name and
        ' code fill CurrName, PartCurr and CurrCode.
        Cmd.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Rd = Cmd.ExecuteReader
        If Rd.Read Then
            ' Language codes other than "ar-Sa" and "en-Us" leave the three currency fields
            ' unchanged.
            If currentLanguage = "ar-Sa" Then
                CurrName = Rd("CurrencyName")
                PartCurr = Rd("CurrencyPart")
                CurrCode = Rd("CurrencyCode")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = Rd("CurrencyNameEng")
                PartCurr = Rd("CurrencyPartEng")
                CurrCode = Rd("CurrencyCodeEng")
            End If
        End If
        Finally
            ' The Finally block closes the reader and connection even when the query fails. Rd is
            ' checked for Nothing because ExecuteReader may have thrown before assigning it.
            Cmd.Dispose()
            If Rd IsNot Nothing Then Rd.Close()
            Con.Close()
        End Try
    End Sub
    Sub BGCOLOR()
        Try
            Dim cc As New ColorConverter
            ' The color name comes from the SettingColor row with ID 6. If the lookup or the
            ' conversion fails, the exception is swallowed and the form keeps its current back
            ' color.
            BackColor = cc.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "6"))
        Catch ex As Exception
        End Try
    End Sub
    Public Sub FillComboBoxes()
        Dim dss As New DataSet
        ' Lists this branch's cost centers (MFrmValue 5), except any code that another cost center
        ' of the branch names in its PerNo column.
        Dim Str As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, dss, Str, 2)
        ' Sets the selection to the item with value 0 after filling.
        CmbCostCenter.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Mirrors the layout horizontally. Each child of a Panel gets a new Left of panel width minus
    ''' (Left + Width). For example, with a panel 500 wide, a control at Left 20 and Width 100 moves
    ''' to Left 380. Only direct children of top-level panels move.
    ''' </summary>
    Sub flipflop()
        Dim X, Y, Z As Control
        X = Nothing : Y = Nothing : Z = Nothing
        For Each ctrl As Control In Me.Controls
            Z = ctrl
            Z = Nothing
            If TypeOf (ctrl) Is Panel Then
                For Each Gx As Control In ctrl.Controls
                    X = Gx
                    X.Location = New Point(Val(ctrl.Width - (Gx.Left + Gx.Width)), Gx.Top)
                    X = Nothing
                Next
            End If
        Next
    End Sub
    Private Sub FrmReturnSalesInvoices_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' An enabled Save button is read as unsaved work in progress. Answering No cancels the
        ' close. When Save is disabled, the form closes without asking.
        If BtnSave.Enabled = True Then
            Dim MsgResult As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If MsgResult = vbYes Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub TxtInvoiceNo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbNameProvider.KeyDown, CmbTypeInvoice.KeyDown, CmbFund.KeyDown, TxtInvoiceSalesNo.KeyDown, CmbTypeReturn.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marks Enter as handled in these header fields, so the key is not processed further
            ' by the control.
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub FrmReturnPurchasesInvoices_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' The permission string is loaded first because BTNENABLEDTRUE, the list fill and PerPrice
        ' all depend on it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ' LisNo is filled with the codes of type-13 invoices for this branch, filtered by the
        ' user's permissions. Navigation then works on its indexes.
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "13", LisNo, DocNoR, PermissionString)
        ' A non-empty DocNoR, set earlier through GetTypeAddj, asks for one document to be opened.
        ' If the list cannot select it, the user is told and the last record is shown instead.
        If Not DocNoR.ToString = "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            If LisNo.Text.ToString = DocNoR.ToString And Not TxtID.Text = "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            BTNLASTRECORD()
        End If
        ' DocNoR is cleared so that a later Shown event does not reopen the same document.
        DocNoR = ""
        PerPrice()
        CmbNameProvider.Enabled = False
    End Sub
    ''' <summary>
    ''' Loading, navigation state and the archive lock run in this order. ArchiveFiles comes last so
    ''' its disabled buttons override what SetThisFormPermissions enabled during the load.
    ''' </summary>
    Public Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    Public Sub ArchiveFiles()
        ' When FYear is True, editing is blocked for the shown document. All five edit buttons are
        ' disabled and a label marks the document.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
    End Sub
    Public Sub PerPrice()
        Dim ClsPer As New ClsPermissions
        ' Without permission 285, the return type combo is disabled. Nothing here enables it
        ' again.
        If ClsPer.HasPermission(PermissionString, 285) = True Then
        Else
            CmbTypeReturn.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' This runs on every document load, after LblCopyNo has been set, so the print rule below
        ' uses the copy count of the document on screen.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 191)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 192)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 193)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 194)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 71)

        If ClsPer.HasPermission(PermissionString, 608) Then
            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If
        ' Without permission 786, a document already printed at least once (copy count above 0)
        ' cannot be printed again.
        If ClsPer.HasPermission(PermissionString, 786) = False Then
            If Val(LblCopyNo.Text) > 0 Then BtnPrint.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Only stores the adjustment type and the document number for the Shown handler to use. It has
    ''' to be called before the form is shown, and it returns nothing.
    ''' </summary>
    Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    Private Sub LoadDispayInvoices()
        Dim Con As New SqlConnection, ID As Short = 0
        Try
            Dim ItemName = "", Ad As SqlDataAdapter, cmd As SqlCommandBuilder, TbD As DataTable
            Con.ConnectionString = SqlConstring
            Con.Open()
            Dim ComTest As New SqlCommand
            ComTest.Connection = Con
            ID = 0
            ' TxtID carries InvoiceCode, the key used by the list. InvoiceID is the number shown
            ' to the user in TxtInvoiceNo. The lookup is also limited to the current branch,
            ' financial year and form value 13.
            ComTest.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=13 and InvoiceCode=@InvoiceCode"
            ComTest.Parameters.AddWithValue("@BranchID", BranchID)
            ComTest.Parameters.AddWithValue("@FinancialID", FinancialID)
            ComTest.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim Td As SqlDataReader = ComTest.ExecuteReader
            If Td.Read Then
                LblID.Text = Td("InvoiceCode").ToString
                TxtID.Text = Td("InvoiceCode").ToString
                TxtInvoiceNo.Text = Td("InvoiceID").ToString
                DTInvoice.Text = Td("DateGr").ToString
                TxtNote.Text = Td("Note").ToString
                TxtTime.Text = Td("TimeIN").ToString
                CmbTypeInvoice.SelectedIndex = Td("PayType").ToString
                ' A PrCuID of 0 means the invoice has no registered provider. The stored
                ' CustomerName is shown, the balance is 0 and ProTax is set to "1".
                If Not Td("PrCuID").ToString = 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameProvider.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", Td("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameProvider.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", Td("PrCuID").ToString)
                    End If
                    ' Uses SelectedValue right after Text was assigned, so it relies on the Text
                    ' assignment having selected the matching provider. The balance is read from
                    ' that provider's account for this branch and year.
                    LblProviderBalance.Text = Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", Val(Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameProvider.SelectedValue)), "BranchID", BranchID, "FinancialID", FinancialID))
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameProvider.SelectedValue))
                Else
                    ProTax = "1"
                    CmbNameProvider.SelectedValue = 0
                    CmbNameProvider.Text = Td("CustomerName").ToString
                    LblProviderBalance.Text = 0
                End If
                CmbFund.SelectedValue = CInt(Val(Td("CashierID").ToString))
                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(Td("TotalInv").ToString), 2))
                TxtDiscountAmount.Text = Math.Round(Val(Td("DiscountInv").ToString), 2)
                TxtTaxTotal.Text = Math.Round(Val(Td("TaxAmount").ToString), 2)
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(Td("NetInv").ToString), 2))
                ' Rounds the balance to 2 places and formats it after both branches have set it.
                LblProviderBalance.Text = Clsmain.GetDis(Math.Round(Val(LblProviderBalance.Text), 2))

                CmbCostCenter.SelectedValue = CInt(Val(Td("CostCenterID").ToString))
                CmbTypeReturn.SelectedIndex = Td("UpdatePrice").ToString
                TxtInvoiceSalesNo.Text = Td("ReturnInvoiceID").ToString
                TxtTaxNo.Text = Td("PCTaxNo").ToString
                LblCopyNo.Text = Val(Td("CopyNo").ToString)
                LblSalesInNo.Text = Td("ReturnInvoiceID").ToString
                UserOldNo = Td("UserID").ToString
                ' Fills the title bar and the journal fields from the document's creating user.
                PostGaid(Td("UserID").ToString)
            End If
            ' The header reader is closed before the grid, totals, combo cells, permissions and
            ' post state are refreshed, in that order.
            Td.Close()
            FillGridAdju()
            SUMTotal()
            FillData()
            SetThisFormPermissions()
            PostDone()
        Catch ex As Exception
            ' With an empty TxtID, for example an empty list, errors are not shown.
            If TxtID.Text <> "" Then MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            Con.Close()
        End Try
    End Sub
    Sub PostGaid(ByVal UserIDR As String)
        Dim GaidNo As String
        Try
            If TxtInvoiceNo.Text <> "" Then
                ' DocmentPost gives the journal number for this invoice number and type 13. A
                ' value of "0" means the invoice is not posted, so browsing the journal is
                ' disabled.
                GaidNo = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 13)
                If GaidNo <> 0 Then
                    Text = Clsmain.GetMsg("RPurchaseInvoice") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & GaidNo & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Text = Clsmain.GetMsg("RPurchaseInvoice") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = GaidNo
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    Private Sub FillGridAdju()
        Dim CmbItem As String = ""
        If currentLanguage = "ar-Sa" Then
            CmbItem = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            CmbItem = "ItemNameEng"
        End If
        ' The item name column follows the UI language. A row with a batch shows it after " # ",
        ' for example "Widget # B12". Ordering by ID keeps lines in entry order.
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & CmbItem & " else " & CmbItem + " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' The command builder generates insert, update and delete commands for Ad from its select,
        ' which later saving through the adapter can use.
        cmd = New SqlCommandBuilder(Ad)
        ' The table is cleared before filling, so lines from the previous document do not pile up.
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
    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        ' RecordCount disables Previous at the first entry and Next at the last, which keeps these
        ' index steps inside the list.
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    Private Sub RecordCount()
        Try
            Dim Aa As Boolean = False
            Dim Bb As Boolean = False
            Dim SSS As Integer = LisNo.Items.Count
            ' Shows the one-based position and the total. For example, index 2 in a list of 10
            ' gives 3 and 10.
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") + (LisNo.SelectedIndex + 1).ToString + Clsmain.GetMsg("ToN") + SSS.ToString
            ' First and Previous are enabled only after the first entry, and Next and Last only
            ' before the last. A single entry disables all four.
            If LisNo.SelectedIndex > 0 Then
                Aa = True
            End If
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                Bb = True
            End If
            BtnFirst.Enabled = Aa
            BtnPrevious.Enabled = Aa
            BtnNext.Enabled = Bb
            BtnLast.Enabled = Bb
            ' An empty list clears the form's data. Any error in this method is swallowed.
            If SSS = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception
        End Try
    End Sub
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
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress, TxtNetItems.KeyPress, TxtTaxItem.KeyPress, TxtTaxPerItem.KeyPress, TxtBounsQty.KeyPress
        ' Only digits (48 to 57), the dot (46) and backspace (8) pass. Unlike the discount boxes,
        ' the percent sign is rejected here.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then Exit Sub
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then Exit Sub
        e.Handled = True
    End Sub
    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' TxtQtyFill gets the base-unit quantity held for this item and unit in the branch.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        ' Index 1 takes a fresh price from PricsItems and resets the discount to 0, leaving the
        ' tax rate untouched. Any other index reads price, tax rate and discount from the invoice
        ' named in TxtInvoiceSalesNo.
        If CmbTypeReturn.SelectedIndex = 1 Then ' بالسعر الحالي
            TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 1)), 3)
            TxtDiscountItems.Text = 0
        Else ' بالسعر التاريخي
            TxtPrice.Text = Math.Round(Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "12", "PR")), 3)
            TxtTaxPerItem.Text = Math.Round(Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "12", "V")), 3)
            ' The discount comes back as a percent and is turned into an amount using the price
            ' set two lines above, so that line must run first. For example, a value of 10 with
            ' quantity 2 and price 50 gives 10 × 100 × 0.01 = 10.
            TxtDiscountItems.Text = Math.Round(Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "12", "DR")) * (Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(0.01)), 3)
        End If
    End Sub

End Class
