' Sets up the sales invoice form: on Load it fills the lookup combos in the current language,
' reads system, currency and discount settings from SQL Server into shared fields, and mirrors the
' layout for English. On Shown it loads the user's permission strings, then opens whichever source
' document a caller named in the DocNoR, QuotNo, PreparNo, BookNo, PurchNo or ProdNo globals, and
' clears them all. The permission string is only filled on Shown, so permission checks made
' earlier in the form's life would see its previous value. Price masking is shared by PriceType,
' which sets password characters, and the grid's CellFormatting, which reads TxtPrice to decide
' whether to hide amounts.
Imports Classes
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

    Private Sub FrmSalesInvoices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BGCOLOR()
        ' BranchID and BranchCodeNo are globals already set before this form opens; every
        ' branch-filtered query below depends on them.
        LblBrCode.Text = BranchCodeNo

        ' Only these two language codes are handled; any other value leaves these four combos
        ' unfilled and the layout unmirrored.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)


            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            ' Mirroring runs only for English, after the combos are filled, so the designer layout
            ' is taken to be the Arabic one.
            Call flipflop()
        End If


        ObInformation = Clsmain.GetEmailCompany
        ' GetSetting must run before the grid is used, since it also sets the decimal format of
        ' the amount columns.
        GetSetting()
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)
        ' The three fixed-choice combos start on their first entry; PriceType treats price index 0
        ' as unmasked.
        CmbPrice.SelectedIndex = 0
        CmbTypeInvoice.SelectedIndex = 0
        CmbPayments.SelectedIndex = 0
        FillComboBoxes()
        GetCurrency()
        DisplayDiscount()
    End Sub

    ''' <summary>
    ''' Reads the first currency row with LocalOrForiegn = 0 into CurrName, PartCurr and CurrCode;
    ''' if there is no such row, or the language matches neither code, those fields keep their
    ''' earlier values.
    ''' </summary>
    Sub GetCurrency()
        Dim MySqlConnection As New SqlConnection
        MySqlConnection.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand
        cmd.Connection = MySqlConnection
        If MySqlConnection.State = ConnectionState.Closed Then MySqlConnection.Open()
        cmd.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read() Then

            If currentLanguage = "ar-Sa" Then

                CurrName = dr("CurrencyName")
                PartCurr = dr("CurrencyPart")
                CurrCode = dr("CurrencyCode")

            ElseIf currentLanguage = "en-Us" Then

                CurrName = dr("CurrencyNameEng")
                PartCurr = dr("CurrencyPartEng")
                CurrCode = dr("CurrencyCodeEng")

            End If

        End If
        cmd.Dispose()
        dr.Close()
        MySqlConnection.Close()
    End Sub
    ''' <summary>
    ''' Copies the first SettingSystem row into shared settings; the Finally block closes the reader
    ''' and connection even when a column read throws.
    ''' </summary>
    Public Sub GetSetting()
        Dim MySqlConnection As New SqlConnection
        MySqlConnection.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand
        cmd.Connection = MySqlConnection
        If MySqlConnection.State = ConnectionState.Closed Then MySqlConnection.Open()
        cmd.CommandText = "SELECT * FROM  SettingSystem"
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        Try
        If dr.Read() Then
            CalnderID = Val(dr("TypeCalendarNo"))
            PriceSalesman = Val(dr("SalesmanPrice"))
            TypeIn = Val(dr("TypeIn"))
            BounsTax = dr("ChTaxBounsSales").ToString()
            PostDayNo = Val(dr("DayNoEditInvoice").ToString())
            PrintIn = dr("PrintSalesInvoice").ToString()
            ChangeUserNo = dr("ChangeUserDoc")
            Price3 = dr("PriceDeci")
            ' The decimal count is the length of PriceDeci minus two; for example a stored value
            ' five characters long gives 3, so the columns below use the "N3" format.
            Price3D = Val(Len(Price3)) - 2
        End If
        Finally
            cmd.Dispose()
            dr.Close()
            MySqlConnection.Close()
        End Try
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D

    End Sub
    Public Sub BGCOLOR()
        Try
            Dim converter As New ColorConverter
            ' The stored colour name is parsed by ColorConverter; a missing row or an unknown name
            ' throws and the form keeps its default back colour.
            Me.BackColor = converter.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "1"))
        Catch ex As Exception

        End Try
    End Sub
    Sub FillComboBoxes()
        ' One DataSet is passed to all three fills below.
        Dim FillDs As New DataSet
        Dim StrSql As String = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where  BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, FillDs, StrSql, 2)
        CmbNameSalesman.SelectedValue = 0

        ' Cost centres are group-5 MainData entries of this branch whose code is not used as any
        ' other entry's PerNo in that group.
        StrSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, FillDs, StrSql, 2)
        CmbCostCenter.SelectedValue = 0
        ' Both display columns carry the same car type and plate text, so the car list looks the
        ' same in either language.
        StrSql = "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
        Clsmain.filldataset(CmbCarName, FillDs, StrSql, 2)
        CmbCarName.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Mirrors each child of a panel placed directly on the form horizontally: new Left = panel
    ''' width - (Left + Width). For a 500-wide panel, a 100-wide box at Left 20 moves to 380.
    ''' Controls nested deeper than one level are moved only with their parent.
    ''' </summary>
    Public Sub flipflop()
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is Panel Then
                For Each box As Control In ctl.Controls
                    box.Location = New System.Drawing.Point(Val(ctl.Width - (box.Left + box.Width)), box.Top)
                Next
            End If
        Next
    End Sub
    Private Sub FrmSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A close is questioned only while Save is enabled; the default button is No, and No
        ' cancels the close.
        If BtnSave.Enabled = True Then
            Dim result As String
            result = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If result = DialogResult.Yes Then

            Else
                e.Cancel = True
            End If
        End If

    End Sub


    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Item details open only when Save is disabled, the user holds permission 22 and a row is
        ' current; the item form becomes a sibling child of the same MDI parent.
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) = False Then Exit Sub
            If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
            Dim display As New BasicData.FrmItems
            display.MdiParent = Me.MdiParent
            display.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
            display.Show()
        End If

    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' When amounts are masked, Price and NetDetails show asterisks of the same length as
            ' the formatted text, so the width hints at the size of the number.
            If TxtPrice.PasswordChar = "*" Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If
                End If
            End If

            ' Every formatting call also paints the S cell of that row in a fixed colour with
            ' white text; any exception here is swallowed.
            DGVINVOICE(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(&HB, &H43, &H7B)
            DGVINVOICE(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception

        End Try
    End Sub
    Public Sub PriceType()
        ' Price list index 1 or 2 hides amounts from users without permission 344; with that
        ' permission the password characters are left as they already were, and index 0 always
        ' clears them.
        If CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 1 Then
            If ClsPer.HasPermission(PermissionString, 344) = False Then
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
    Private Sub FrmSalesInvoices_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Both permission strings are keyed by user and branch; everything after this line,
        ' including the invoice list fill, uses them.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "9", LisNo, DocNoR, PermissionString)
        ' An explicit invoice number wins; if it does not match a list entry or yields no ID, the
        ' user is told and the last record is shown instead.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            If LisNo.Text = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        ElseIf QuotNo <> "" Then
            BTNLASTRECORD()
            NEWRECORD()
            LoadDispaQuotation()
        ElseIf PreparNo <> "" Then
            BTNLASTRECORD()
            NEWRECORD()
            LoadDispaPreparation()
        ElseIf BookNo <> "" Then
            BTNLASTRECORD()
            NEWRECORD()
            LoadDispaBooking()
        ElseIf PurchNo.ToString <> "" Then
            BTNLASTRECORD()
            NEWRECORD()
            FillPurchase()
        ElseIf ProdNo <> "" Then
            BTNLASTRECORD()
            NEWRECORD()
            LoadDispaProduction()
        Else
            BTNLASTRECORD()
        End If
        ' Clearing the request globals keeps the next opening of this form from reloading the same
        ' document.
        DocNoR = ""
        ProdNo = ""
        BookNo = ""
        QuotNo = ""
        PurchNo = ""
        PreparNo = ""
    End Sub
    Sub DisplayDiscount()
        Try
            ' Defaults are set before the query so a missing row or a database error leaves known
            ' values; slot 2 defaults to 2.
            objDis(0) = 0
            objDis(1) = 0
            objDis(2) = 2
            objDis(3) = 0
            Dim MySqlConnection As New SqlConnection
            MySqlConnection.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = MySqlConnection
            If MySqlConnection.State = ConnectionState.Closed Then MySqlConnection.Open()
            cmd.CommandText = "Select DisPercent,MinAmount,DisPoint,TypeCardNo from SettingSystem where StatsCardNo=0"
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            ' Only the first settings row with StatsCardNo = 0 is used.
            If dr.Read() Then
                objDis(0) = Val(dr("DisPercent").ToString()) 'نسبة الخصم
                objDis(1) = Val(dr("MinAmount").ToString()) 'اقل قيمة
                objDis(2) = Val(dr("TypeCardNo").ToString()) 'نوع الكارت
                objDis(3) = Val(dr("DisPoint").ToString()) 'نقاط
            End If
            cmd.Dispose()
            dr.Close()
            MySqlConnection.Close()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub LoadDispaProduction()
        Dim MySqlConnection As New SqlConnection
        Try
            MySqlConnection.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = MySqlConnection
            If MySqlConnection.State = ConnectionState.Closed Then MySqlConnection.Open()
            cmd.CommandText = "Select * from AllInvoices where InvoiceCode=@InvoiceCode"
            ' ProdNo is passed as a parameter and matched against InvoiceCode, while the note and
            ' TxtQutNo take the row's InvoiceID.
            cmd.Parameters.AddWithValue("@InvoiceCode", ProdNo)
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            If dr.Read() Then
                TxtQutNo.Text = dr("InvoiceID").ToString()
                TxtNote.Text = "رقم استلام الانتاج / " & dr("InvoiceID").ToString()
                CmbPrice.SelectedIndex = 0
                CmbTypeInvoice.SelectedIndex = dr("PayType").ToString()
                CmbPayments.SelectedIndex = 0
                ' A non-zero PrCuID means a registered customer whose name is looked up in the
                ' current language; zero means a walk-in customer, so the stored free-text name is
                ' shown with no selection.
                If dr("PrCuID").ToString() <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", dr("PrCuID").ToString())
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", dr("PrCuID").ToString())
                    End If
                Else
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = dr("CustomerName").ToString()
                End If
                FillCustomerBranch(dr("PrCuID").ToString())
                ' Val followed by CInt turns an empty or null code into 0, which matches no combo
                ' entry.
                CmbNameSalesman.SelectedValue = CInt(Val(dr("SalesManCode").ToString()))
                CmbCostCenter.SelectedValue = CInt(Val(dr("CostCenterID").ToString()))
                CmbCarName.SelectedValue = CInt(Val(dr("CarID").ToString()))
            Else
                ' With no matching document the header is cleared, but the line and total fills
                ' below still run.
                CLEARDATA()
            End If
            cmd.Dispose()
            dr.Close()
            MySqlConnection.Close()
            ' Lines are filled after the reader and connection are closed, then totals are summed
            ' from those lines before FillData runs.
            FillProduction()
            SUMTotal()
            FillData()
        Catch ex As Exception
            ' Any failure closes the connection and shows the exception message instead of
            ' propagating.
            MySqlConnection.Close()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
End Class
