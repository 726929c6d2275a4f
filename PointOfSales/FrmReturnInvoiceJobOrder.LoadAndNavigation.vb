' Loads return invoices (form value 31) into a Windows Forms screen and lets the user move between
' them. On Load it fills the lookup combo boxes from name columns matching the current language,
' mirrors panel layouts for English, and reads the local currency and system settings. On Shown it
' fills LisNo with the invoice codes the user's permission string allows, then opens the invoice
' named in DocNoR or goes to the last one. Every navigation step sets LisNo's index and calls
' GetInvoiceShow. GetInvoiceShow copies the header row into the controls, refreshes the record
' counter and navigation buttons, and locks the editing buttons for an archived year. Most loaders
' swallow errors in empty Catch blocks.
Imports System
Imports System.Data
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class FrmReturnInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The close is confirmed only while BtnSave is enabled. Answering No cancels the close. When
    ''' BtnSave is disabled, for example after ArchiveFiles, the form closes without asking.
    ''' </summary>
    Private Sub FrmReturnInvoiceJobOrder_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If BtnSave.Enabled = True Then
            Dim msg As String
            msg = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If msg = vbYes Then
                Exit Sub
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirrors each direct child of every top-level Panel horizontally, using new Left = panel
    ''' width − (Left + Width). Example: in a 500-wide panel, a 100-wide control at Left 20 moves to
    ''' Left 380. Controls nested deeper are not moved. Running it twice restores the original
    ''' positions.
    ''' </summary>
    Sub flipflop()
        Dim ctl As Control
        For Each ctl In Me.Controls
            Dim cctl As Control
            If TypeOf ctl Is Panel Then
                For Each cctl In ctl.Controls
                    With cctl
                        .Location = New Point(CInt(Val(ctl.Width - (cctl.Left + cctl.Width))), cctl.Top)
                    End With
                Next
            End If
        Next
    End Sub
    Private Sub FrmReturnInvoiceJobOrder_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        BGCOLOR()
        LblBrCode.Text = BranchCodeNo
        LblBrCode1.Text = BranchCodeNo
        ' Only "ar-Sa" and "en-Us" are handled. Any other language value leaves these four combo
        ' boxes unfilled and skips the mirroring.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            flipflop()
        End If
        ' The shared steps below run for every language. GetSetting runs last because it sets the
        ' grid price formats from the decimal setting it reads.
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)

        FillComboBoxes()
        CmbTypeInvoice.SelectedIndex = 0
        GetCyrrency()
        GetSetting()

    End Sub
    ''' <summary>
    ''' Reads the first SettingSystem row into shared variables. It then uses the length of
    ''' PriceDeci minus 2 as the decimal count for the grid's price columns. Example: a PriceDeci
    ''' text of length 5, such as "0.000", gives Price3D = 3 and the format "N3". If the table has
    ''' no row, the previous values are kept.
    ''' </summary>
    Sub GetSetting()
        Dim connection As New SqlConnection
        connection.ConnectionString = SqlConstring
        Dim command As New SqlCommand
        command.Connection = connection

        connection.Open()
        command.CommandText = "SELECT * FROM  SettingSystem"
        Dim dr As SqlDataReader = command.ExecuteReader()
        If dr.Read Then
            CalnderID = Val(dr("TypeCalendarNo"))
            PriceSalesman = Val(dr("SalesmanPrice"))
            ' ToString turns a null into an empty string, so Val yields 0 for this field.
            PostDayNo = Val(dr("DayNoEditInvoice").ToString)
            ChangeUserNo = dr("ChangeUserDoc")
            Price3 = dr("PriceDeci")
            Price3D = Val(Len(Price3)) - 2
        End If
        command.Dispose()
        dr.Close()
        connection.Close()
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub
    ''' <summary>
    ''' Takes the first Currency row marked LocalOrForiegn = 0 and stores its name and part name in
    ''' the current language. With no matching row, CurrName and PartCurr keep their earlier values.
    ''' </summary>
    Sub GetCyrrency()
        Dim connection As New SqlConnection
        connection.ConnectionString = SqlConstring
        Dim command As New SqlCommand
        command.Connection = connection

        connection.Open()
        command.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim dr As SqlDataReader = command.ExecuteReader()
        If dr.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = dr("CurrencyName")
                PartCurr = dr("CurrencyPart")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = dr("CurrencyNameEng")
                PartCurr = dr("CurrencyPartEng")
            End If
        End If
        command.Dispose()
        dr.Close()
        connection.Close()

    End Sub
    ''' <summary>
    ''' Colours the S column cell of the row being formatted. When RowIndex is −1, as for headers,
    ''' the lookup throws and the empty Catch ignores it.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting

        Try

            DGVINVOICE(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The form colour is a colour name taken from the SettingColor row with ID 2. A name
    ''' ColorConverter cannot parse leaves the designer colour in place.
    ''' </summary>
    Sub BGCOLOR()
        Try
            Dim bc As New ColorConverter
            Me.BackColor = bc.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "2"))
        Catch ex As Exception

        End Try
    End Sub
    Sub FillComboBoxes()
        Dim dt As New DataSet
        ' BranchID is concatenated into the SQL text, not passed as a parameter.
        Dim _serach As String = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where  BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, dt, _serach, "2")
        ' Setting SelectedValue to 0 leaves no salesman chosen unless one has code 0.
        CmbNameSalesman.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Asks DocmentPost for the posting number of the current invoice under form value 31. A
    ''' nonzero number puts the posted number and the user name in the title and enables
    ''' BtnBrowseGaid. Zero marks the invoice as not posted. Nothing happens when TxtInvoiceNo is
    ''' empty.
    ''' </summary>
    Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim gaidno As String
                gaidno = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 31)
                If gaidno <> 0 Then
                    Me.Text = Clsmain.GetMsg("RBookinInvoice") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & gaidno & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("RBookinInvoice") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = gaidno
                LblUserNo.Text = UserIDR
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub FrmReturnInvoiceJobOrder_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' The permission string must be loaded before LisNo is filled, because FILLCOMBOBOXUSER8
        ' filters the invoice list with it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "31", LisNo, DocNoR, PermissionString)
        If DocNoR.ToString <> "" Then

            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            ' Confirms that assigning DocNoR to LisNo.Text actually selected that code. If it did
            ' not, the user is told and the last invoice is shown instead.
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            BTNLASTRECORD()
        End If

        ' DocNoR is cleared so a later opening of the form does not reuse the request.
        DocNoR = ""
        CmbNameCustomers.Enabled = False

    End Sub
    ''' <summary>
    ''' Shared by Shown and all four navigation buttons. ArchiveFiles runs after loading, so the
    ''' archived-year lock applies to whatever button state loading left.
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
    Private Sub BtnPrevious_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()


    End Sub

    Private Sub BtnNext_Click(sender As System.Object, e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()


    End Sub

    Private Sub BtnLast_Click(sender As System.Object, e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub

    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub

    Private Sub BTNPREVIETRECORD()
        ' Moving before index 0 or past the last item would be out of range. This relies on
        ' RecordCount disabling these buttons at the ends of the list.
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub

    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub

    Private Sub BTNLASTRECORD()
        ' With an empty list the index becomes −1. RecordCount then sees a count of 0 and clears
        ' the form.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' Shows the position as "n of count" and enables First/Previous away from the first item and
    ''' Next/Last away from the last. Example: with 5 invoices at index 0 the label reads 1 of 5,
    ''' First and Previous are off, and Next and Last are on. With no items the position is 0, all
    ''' four buttons are off, and CLEARDATA runs.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim BtnUPEnbl, BtnDOWNEnbl As Boolean
            Dim mypos As Integer
            Dim MyCount As Integer
            BtnUPEnbl = False
            BtnDOWNEnbl = False
            MyCount = LisNo.Items.Count
            mypos = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & mypos.ToString & Clsmain.GetMsg("ToN") & MyCount.ToString
            If LisNo.SelectedIndex > 0 Then
                BtnUPEnbl = True
            End If

            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                BtnDOWNEnbl = True
            End If
            BtnFirst.Enabled = BtnUPEnbl
            BtnPrevious.Enabled = BtnUPEnbl
            BtnNext.Enabled = BtnDOWNEnbl
            BtnLast.Enabled = BtnDOWNEnbl
            If MyCount = 0 Then
                CLEARDATA()

            End If


        Catch ex As Exception

        End Try
    End Sub
    Private Sub LoadDispayInvoices()
        Try

            Dim connection As New SqlConnection()
            connection.ConnectionString = SqlConstring
            connection.Open()
            Dim command As New SqlCommand()
            command.Connection = connection

            ' Finds the invoice by the code in TxtID, limited to the current branch, financial
            ' year and form value 31.
            command.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=31 and InvoiceCode=@InvoiceCode"
            command.Parameters.AddWithValue("@BranchID", BranchID)
            command.Parameters.AddWithValue("@FinancialID", FinancialID)
            command.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim dr As SqlDataReader = command.ExecuteReader()
            If dr.Read Then
                TxtID.Text = dr("InvoiceCode").ToString
                TxtInvoiceNo.Text = dr("InvoiceID").ToString
                DTInvoice.Text = dr("DateGr").ToString
                TxtNote.Text = dr("Note").ToString
                TxtTime.Text = dr("TimeIN").ToString
                ' PayType is converted implicitly from its text to the combo box index.
                CmbTypeInvoice.SelectedIndex = dr("PayType").ToString
                ' A nonzero PrCuID means a registered customer. Its name is shown in the current
                ' language, and the tax flag and account balance are then looked up through
                ' CmbNameCustomers.SelectedValue. These lookups depend on the name assignment
                ' having selected the matching item. Otherwise the stored CustomerName is shown
                ' with ProTax "1" and a zero balance.
                If Not dr("PrCuID").ToString = 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", dr("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", dr("PrCuID").ToString)
                    End If
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue))
                    LblCustomerBalance.Text = Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", Val(Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue)), "BranchID", BranchID, "FinancialID", FinancialID))

                Else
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
                TxtLoan.Text = Clsmain.GetDis(Math.Round(Val(dr("BonusPercent").ToString), 2))
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(dr("NetInv").ToString), 2))
                ' In both branches the balance is rounded to two places and passed through GetDis.
                LblCustomerBalance.Text = Clsmain.GetDis(Math.Round(Val(LblCustomerBalance.Text), 2))
                TxtInvoiceSalesNo.Text = dr("ReturnInvoiceID").ToString
                LblCopyNo.Text = Val(dr("CopyNo").ToString)
                LblReturnInNo.Text = dr("ReturnInvoiceID").ToString
                ' The saving user's id is kept in UserOldNo and also passed to PostGaid for the
                ' title bar.
                UserOldNo = dr("UserID").ToString
                PostGaid(dr("UserID").ToString)
            End If
            dr.Close()
            command.Dispose()
            connection.Close()

            ' The grid, totals, data, permissions and posting state are refreshed even when no
            ' invoice row was read.
            FillGridAdju()
            SUMTotal()
            FillData()

            SetThisFormPermissions()
            PostDone()



        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnFirst_Click(sender As Object, e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' Turns all four navigation buttons off together; BTNCONTRALTRUE turns them back on.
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
    ''' Applies only when FYear is True and then disables every editing button. Otherwise the button
    ''' states are left as they were.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False

        End If
    End Sub
End Class
