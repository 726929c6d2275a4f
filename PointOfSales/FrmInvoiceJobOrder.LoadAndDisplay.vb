' Loads a saved job-order invoice and shows it on the form. The Load handler fills lookup combos
' in the current language, reads system settings and the local currency, and sets the price
' formats. Shown loads the user's permission string and the document list, then either opens the
' document requested through GetTypeAddj or jumps to the last one. GetInvoiceShow shows a document
' in a fixed order: the header from AllInvoices, keyed by TxtID, then the detail loaders, then the
' grid of related sales invoices, keyed by TxtInvoiceNo. Routines share form-level Ad, cmd, TbI
' and TbR and module values such as BranchID, FinancialID, DocNoR and PermissionString, so TxtID
' must be set before any loader runs.
Imports System.Data.SqlClient
Imports PointOfSales.Classes
Imports BasicData.ClsPermission
Imports Accounting.Cls
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Net.Mail
Imports PointOfSales.CashierDashboard

Partial Public Class FrmInvoiceJobOrder
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only "ar-Sa" and "en-Us" fill the lookup combos; any other language value leaves them empty.
    ''' English also mirrors the layout through flipflop.
    ''' </summary>
    Private Sub FrmInvoiceJobOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            Call flipflop()
        End If
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)
        Clsmain.SetAutoComplete(CmbItemNoMr, CmbItemNameMr, BranchID)
        ' GetSetting must run before any document is displayed, because it sets the decimal format
        ' of the price columns.
        Call GetSetting()
        ' Index 0 matches PayType 0, which FillGridSalesInvoice labels as cash; LoadDispayInvoices
        ' later sets the index straight from PayType.
        CmbTypeInvoice.SelectedIndex = 0
        Call FillComboBoxes()
        Call GetCyrrency()
    End Sub
    '-----------------------------
    Private Sub FillGridSalesInvoice()
        Try
            ' Lists sales invoices (FrmValue 9) whose BookingID points at the displayed job order.
            ' The cash/credit label is inlined as a Unicode literal, and Qty1 is a correlated sum
            ' of Quantity*QuantityFull over each invoice's details. The "1" aliases are the names
            ' that ADDTotal and SumTotal read.
            Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(Order By InvoiceID) as Sr1," _
                                        & "InvNo as InvoiceID1,case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'" _
                                        & "else N'" & Clsmain.GetMsg("Credit") & "' End  as Type1 ,SalName as SalName1," _
                                        & "DateGr as DateGr1,(Select Sum(Quantity*QuantityFull) from AllInvoicesDetails where InvoiceCode=ViewAllInvoice.InvoiceCode) as Qty1,TotalInv as TotalInv1," _
                                        & "DiscountInv as DiscountInv1,TaxAmount as TaxAmount1,NetInv as NetInv1,TimeIN  as TimeIN1 from dbo.ViewAllInvoice where BranchID =@BranchID And FinancialID= @FinancialID And FrmValue=9 and BookingID=@BookingID Order By InvoiceID ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            ' Binds BookingID to the displayed InvoiceID from TxtInvoiceNo, not to the InvoiceCode
            ' in TxtID, so LoadDispayInvoices must fill TxtInvoiceNo first.
            Ad.SelectCommand.Parameters.AddWithValue("@BookingID", TxtInvoiceNo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing drops the rows of the previous document, including its separator and totals
            ' rows, so they don't pile up when the user moves between records.
            TbI.Clear()
            Ad.Fill(TbI)
            DataGridView1.DataSource = TbI
            ADDTotal()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sums a TbI column with DataTable.Compute and rounds it to 2 places. Compute skips DBNull
    ''' cells, and an empty table yields DBNull, which becomes "" and then 0 through Val. Example:
    ''' 2.5 and 3.125 give 5.625, which rounds to 5.62 under the default to-even rule. Any error
    ''' returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(TbI.Compute("Sum(" & T & ")", "").ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Appends two display rows to TbI: a separator of "=" strings and a totals row labelled in
    ''' SalName1. After this, TbI holds two rows beyond the query results.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim DrRow As DataRow = TbI.NewRow
            DrRow("InvoiceID1") = DBNull.Value
            DrRow("DateGr1") = "========"
            DrRow("TimeIN1") = "====="
            DrRow("Type1") = "======="
            DrRow("SalName1") = "=========="
            TbI.Rows.Add(DrRow)

            ' The separator row is already in the table, but its numeric cells are DBNull, so the
            ' sums below still cover only the real invoice rows.
            DrRow = TbI.NewRow
            DrRow("SalName1") = Clsmain.GetMsg("TotalN")
            DrRow("Qty1") = SumTotal("Qty1")
            DrRow("TaxAmount1") = SumTotal("TaxAmount1")
            DrRow("NetInv1") = SumTotal("NetInv1")
            DrRow("DiscountInv1") = SumTotal("DiscountInv1")
            DrRow("TotalInv1") = SumTotal("TotalInv1")
            TbI.Rows.Add(DrRow)
        Catch ex As Exception

        End Try
    End Sub
    '======================
    Sub GetCyrrency()
        ' Takes the first currency with LocalOrForiegn=0. If none exists, CurrName and PartCurr
        ' keep their earlier values. There is no Try here, so a database error reaches the Load
        ' handler.
        Dim cn As New SqlConnection()
        cn.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand()
        cmd.Connection = cn
        cn.Open()
        cmd.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        If (dr.Read()) Then

            If currentLanguage = "ar-Sa" Then
                CurrName = dr("CurrencyName")
                PartCurr = dr("CurrencyPart")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = dr("CurrencyNameEng")
                PartCurr = dr("CurrencyPartEng")
            End If
        End If
        cmd.Dispose()
        dr.Close()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Reads the first SettingSystem row into module-level values.
    ''' </summary>
    Sub GetSetting()
        Dim cn As New SqlConnection()
        cn.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand()
        cmd.Connection = cn
        Dim dr As SqlDataReader = Nothing
        Try
            cn.Open()
            cmd.CommandText = "SELECT * FROM  SettingSystem"
            dr = cmd.ExecuteReader
            If (dr.Read()) Then
                CalnderID = Val(dr("TypeCalendarNo"))
                PriceSalesman = Val(dr("SalesmanPrice"))
                ' ToString turns a DBNull into "", and Val then gives 0. The next three fields are
                ' assigned directly, without this step.
                PostDayNo = Val(dr("DayNoEditInvoice").ToString())
                ChangeUserNo = dr("ChangeUserDoc")
                CloseOrder = dr("CashierUnder")
                Price3 = dr("PriceDeci")
                ' The number of decimals is the length of PriceDeci minus 2. For example, "0.000"
                ' has length 5, giving 3 and the format "N3".
                Price3D = Val(Len(Price3)) - 2
            End If
        Finally
            cmd.Dispose()
            If dr IsNot Nothing Then dr.Close()
            cn.Close()
        End Try
        ' These lines run after Finally, so they apply even when SettingSystem has no row; Price3D
        ' then keeps its earlier value.
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub
    Sub FillComboBoxes()
        'Name Of Salesman
        Dim ds As New DataSet()
        ' The salesmen are limited to the current branch.
        Dim SQlSt As String = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo" & " where  BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, ds, SQlSt, "2")
        CmbNameSalesman.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Mirrors positions horizontally by setting each new Left to parent width − (Left + Width).
    ''' Example: in an 800-wide tab page, a 100-wide control at Left 50 moves to 650. Only children
    ''' of TabPages held directly by top-level controls, and children of Panels inside those pages,
    ''' are moved.
    ''' </summary>
    Sub flipflop()
        Dim ctl As Control
        Dim ctl2 As Control
        Dim ctl3 As Control
        For Each ctl In Me.Controls
            For Each ctl2 In ctl.Controls
                If TypeOf (ctl2) Is TabPage Then
                    For Each ctl3 In ctl2.Controls
                        ctl3.Location = New Point(Val(ctl2.Width - (ctl3.Left + ctl3.Width)), ctl3.Top)
                        If TypeOf (ctl3) Is Panel Then
                            For Each ctl4 As Control In ctl3.Controls
                                ' Panel children are placed relative to the panel, so moving the
                                ' panel first does not change their result.
                                ctl4.Location = New Point(Val(ctl3.Width - (ctl4.Left + ctl4.Width)), ctl4.Top)
                            Next
                        End If
                    Next
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Asks for confirmation only while BtnSave is enabled. The default button is No, and any
    ''' answer other than Yes cancels the close.
    ''' </summary>
    Private Sub FrmInvoiceJobOrder_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True Then
            Dim Answer As String
            Answer = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If Answer = vbYes Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub FrmInvoiceJobOrder_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        ' PermissionString is loaded per user and branch here. SetThisFormPermissions reads it
        ' every time a document is displayed.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        'تهيئة الازرار
        BTNENABLEDTRUE()
        'ملئ القائمة بالبيانات 
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "30", LisNo, DocNoR, PermissionString)
        ' DocNoR holds a document number passed in through GetTypeAddj; an empty value means no
        ' specific document was requested.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            ' Shows the document only if the list accepted that text and resolved it to an
            ' InvoiceCode. Otherwise the user sees a message and the last record is opened.
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            BTNLASTRECORD()
        End If
        ' Cleared so that a later show of the form does not reopen the same document.
        DocNoR = ""
    End Sub
    ''' <summary>
    ''' TxtID is set first because every loader queries by it. FillGridSalesInvoice runs after
    ''' LoadDispayInvoices has filled TxtInvoiceNo, and ArchiveFiles runs last so it can override
    ''' the button states set by permissions.
    ''' </summary>
    Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            FillGridSalesInvoice()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception

        End Try
    End Sub
    Sub ArchiveFiles()
        ' When FYear is true, every editing button is disabled, whatever the user's permissions
        ' allow.
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each button is enabled only if its numeric permission code is in PermissionString. Code 608
    ''' makes TxtNetItems editable, and without 337 the profit label is masked.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        ' ورقة  المستخدمين  اذونات 
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 556)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 557)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 558)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 559)
        BtnTransfer.Enabled = ClsPer.HasPermission(PermissionString, 171)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 560)
        If ClsPer.HasPermission(PermissionString, 608) = True Then
            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If
        If ClsPer.HasPermission(PermissionString, 337) = False Then
            LblProfit.Text = "****"
        End If
        ' Without permission 787, a document that already has a copy count above 0 cannot be
        ' printed again. LblCopyNo is filled before this method is called.
        If ClsPer.HasPermission(PermissionString, 787) = False Then
            If Val(LblCopyNo.Text) > 0 Then
                BtnPrint.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the adjustment type and the requested document number for the Shown handler to use.
    ''' It returns no value.
    ''' </summary>
    Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    Private Sub LoadDispayInvoices()
        Dim cn As New SqlConnection()
        Try
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cmd As New SqlCommand()
            cmd.Connection = cn
            ' The header is matched by branch, financial year, FrmValue 30 and the InvoiceCode in
            ' TxtID; if no row matches, the controls keep their values but the follow-up loaders
            ' still run.
            cmd.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=30 and InvoiceCode=@InvoiceCode"
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                TxtID.Text = dr("InvoiceCode").ToString
                TxtInvoiceNo.Text = dr("InvoiceID").ToString
                DTInvoice.Text = dr("DateGr").ToString
                TxtNote.Text = dr("Note").ToString
                TxtTime.Text = dr("TimeIN").ToString
                ' The PayType text is converted implicitly to an index.
                CmbTypeInvoice.SelectedIndex = dr("PayType").ToString
                ' A non-zero PrCuID is a registered customer. The name is set in the current
                ' language, and that text must select the matching combo item, because the balance
                ' and ProTax lookups below use CmbNameCustomers.SelectedValue.
                If dr("PrCuID").ToString <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", dr("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", dr("PrCuID").ToString)
                    End If
                    LblCustomerBalance.Text = Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", Val(Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue)), "BranchID", BranchID, "FinancialID", FinancialID))
                    ' ProTax is the count of matching rows with Taxable = True, so it is 0 or
                    ' more.
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue))
                Else
                    ' Without a linked customer, the stored CustomerName is shown, ProTax is set
                    ' to "1" and the balance to 0.
                    ProTax = "1"
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = dr("CustomerName").ToString
                    LblCustomerBalance.Text = 0
                End If
                CmbFund.SelectedValue = CInt(Val(dr("CashierID").ToString))
                CmbNameSalesman.SelectedValue = CInt(Val(dr("SalesManCode").ToString))
                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(dr("TotalInv").ToString), 2))
                TxtTaxTotal.Text = Math.Round(Val(dr("TaxAmount").ToString), 2)
                TxtPayment.Text = Math.Round(Val(dr("DiscountInv").ToString), 2)
                TxtRemain.Text = Clsmain.GetDis(Math.Round(Val(dr("NetInv").ToString), 2))
                TxtLoan.Text = Clsmain.GetDis(Math.Round(Val(dr("BonusPercent").ToString), 2))
                ' Formats the balance for either branch; both earlier paths stored a raw number
                ' here.
                LblCustomerBalance.Text = Clsmain.GetDis(Math.Round(Val(LblCustomerBalance.Text), 2))
                LblCopyNo.Text = Val(dr("CopyNo").ToString)
                DTBook.Text = dr("DateDelivery").ToString
                TIBook.Text = dr("TimeDelivery").ToString
                UserOldNo = dr("UserID").ToString
                PostGaid(dr("UserID").ToString)
            End If
            ' The reader is closed before the follow-up loaders run. GetDataInvoice, for one,
            ' opens its own connection.
            dr.Close()
            GetDataInvoice()
            Call PostDone()
            Call FillGridAdju()
            Call FillGridMat()
            Call SumTotal()
            Call FillData()
            ' Permissions are applied after LblCopyNo is filled, because the print rule depends on
            ' it.
            SetThisFormPermissions()
            GetReturnNo()
        Catch ex As Exception
        Finally
            ' Disposing in Finally releases the connection even when a step throws. The empty
            ' Catch ends loading without a message.
            cn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Fills TbR with the invoice's detail lines flagged OfferItem=1, in the current language.
    ''' Batch items are shown as "name # batch".
    ''' </summary>
    Private Sub FillGridMat()
        Dim ItemName As String = ""
        Dim Unit As String = ""
        Dim Warehouse As String = ""
        If currentLanguage = "ar-Sa" Then
            ItemName = "ItemName"
            Unit = "Unit"
            Warehouse = "Warehouse"
        ElseIf currentLanguage = "en-Us" Then
            ItemName = "ItemNameEng"
            Unit = "UnitEng"
            Warehouse = "WarehouseEng"
        End If
        ' QtyRemainR is Quantity − OtherPrice (for example, 10 − 4 = 6), and QuantityBounsR is
        ' always 0.
        Ad = New SqlDataAdapter("Select ItemID as ItemIDR,Case When  BatchNo ='' then " & ItemName & "  else " & ItemName & " +' # '+ BatchNo end  as ItemName,UnitID as UnitIDR," & Unit & " as Unit,WarehouseID as WarehouseIDR," & Warehouse & " as Warehouse,BatchNo as  BatchNoR ,Quantity as QuantityR,QuantityFull as QuantityFullR,0 as QuantityBounsR , OtherPrice as OtherPriceR,(Quantity-OtherPrice ) as QtyRemainR,SerialNo as SerialNoRe,NotesItem as NotesItemRe from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode and OfferItem=1", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        ' Cleared so the lines of the previous document do not remain.
        TbR.Clear()
        Ad.Fill(TbR)
        DGVINVOICER.DataSource = TbR
    End Sub
    ''' <summary>
    ''' Reads the customer's mobile number and address from the payment record with FrmValue 4 for
    ''' the current InvoiceCode. If there is no row or an error occurs, both text boxes keep their
    ''' previous contents.
    ''' </summary>
    Sub GetDataInvoice()
        Try
            Dim cn As New SqlConnection()
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand()
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "Select MobileCustomer,AddressCustomer from AllInvoicesDetailsPayment " & _
              " where BranchID = @BranchID and FinancialID=@FinancialID  and InvoiceCode=@InvoiceCode and FrmValue=4"
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If (dr.Read()) Then
                TxtMobile.Text = dr("MobileCustomer").ToString
                TxtAddress.Text = dr("AddressCustomer").ToString
            End If
            dr.Close()
            cn.Close()
        Catch ex As Exception
        End Try
    End Sub
End Class
