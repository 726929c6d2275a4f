' Prints the current sales invoice and handles the menu items and keys that open related forms for
' it. BTNPRINTED is the main path: it may show a print-options dialog, raises the copy counter,
' fills a DSReport dataset from the invoice detail view, then either prints straight to one or two
' registry-configured printers through the form's Crystal report or hands the query to a preview
' form. After printing it stores the copy count and sets the print button's state from a
' permission check. GetReturnNo and GetReceiNo look for invoices linked to this one and lock
' editing when any exist. SqlLiteral quotes text for the SQL strings that are built by
' concatenation.
Imports BasicData.FrmSearchData
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports Accounting
Imports BasicData
Imports Purchases
Imports Reports

Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns no explicit value. Any exception not caught by an inner Try shows its message and
    ''' re-enables the print button.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim ANS As String = ""
            ' The options form is always created, even when it is not shown. With the express
            ' setting off, TypePrint and TypeExpress are read later with whatever defaults that
            ' form holds.
            Dim frm As New FrmOptionsPrint
            If Clsmain.GetEnter2("SettingSystem", "ExpressInvoicePrint") = True Then
                frm.ShowDialog()

                ' Leaving TypePrint empty in the dialog ends the method before the copy counter or
                ' the button changes.
                If frm.TypePrint = "" Then Exit Function
            End If

            ' Val of an empty label gives 0, so the first print carries copy number 1. This value
            ' goes into the CopyNo parameter or the preview's CopyNo, and is then stored through
            ' UpdateCopayInNo.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            ' Disabled during printing so a second click cannot start another print. It is
            ' re-enabled at the end or in the outer Catch.
            BtnPrint.Enabled = False

            ' A registry value of exactly "True" selects direct printing. Any other value,
            ' including an empty one, takes the preview-form branch below.
            If Clsmain.GetRegValue(Clsmain.GetApplicationName, "Chprintinvoice") = "True" Then
                Dim Str1 As String = ""
                Dim SqlCon As New SqlConnection
                SqlCon.ConnectionString = SqlConstring
                Dim DsReport As New DSReport
                ' When this returns "1", the user is asked a question. Yes prints every detail
                ' row, and No keeps only rows with ProductItem='0'. Any other result prints every
                ' row.
                If IsValisProPrint() = "1" Then
                    ANS = MessageBox.Show(Clsmain.GetMsg("ItemJoinPrint"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If ANS = vbYes Then
                        Str1 = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode Order By ID"
                    Else
                        Str1 = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and ProductItem='0' Order By ID"

                    End If
                Else
                    Str1 = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode Order By ID"

                End If

                Dim SqlDAItems As New SqlDataAdapter(Str1, SqlCon)
                SqlDAItems.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
                SqlDAItems.Fill(DsReport, "ViewAllInvoice_InvoiceDetails")


                ' Branch values override company values. Phone and fax join the company and branch
                ' numbers with " - ". The branch image is used when it is not NULL, otherwise
                ' CIImage. The branch VAT number is used unless it equals an empty string, in
                ' which case CIVATNo is used.
                Dim Str As String = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=" & BranchID & ") as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=" & BranchID & ") as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ")='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ") End as CIVATNo FROM ViewCompanyData"
                Dim SqlDA As New SqlDataAdapter(Str, SqlCon)
                SqlDA.Fill(DsReport, "ViewCompanyData")

                Dim rpt As String = ""
                Dim rptDef As String = ""

                ' Only "ar-Sa" and "en-Us" set a layout path. Any other language leaves rpt empty.
                If currentLanguage = "ar-Sa" Then
                    rpt = Application.StartupPath & "\SalesInvoices.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    rpt = Application.StartupPath & "\SalesInvoicesEng.rpt"
                End If
                ' Report is the form-level report object, and the second-printer code below reuses
                ' it.
                Report.Load(rpt)
                ' When a second printer is configured, the "1" layout path is chosen here. It is
                ' loaded after the first print call below, so each printer gets its own layout.
                If Clsmain.GetRegValue(Clsmain.GetApplicationName, "printinvoice1") <> "" Then

                    If Clsmain.GetRegValue(Clsmain.GetApplicationName, "printinvoice1") <> "No Printer- بدون طابعه" Then

                        If currentLanguage = "ar-Sa" Then
                            rptDef = Application.StartupPath & "\SalesInvoices1.rpt"
                        ElseIf currentLanguage = "en-Us" Then
                            rptDef = Application.StartupPath & "\SalesInvoicesEng1.rpt"
                        End If
                    End If


                End If

                ' The data source and parameters are set for the first layout here and carried
                ' over to the second layout before the second print call.
                Report.SetDataSource(DsReport)
                ' paramFields is kept at form level, and every SetParameter call below writes into
                ' it.
                paramFields = Report.DataDefinition.ParameterFields
                SetParameter(paramFields, "Per", 1)
                If currentLanguage = "ar-Sa" Then
                    ' Per1 is built from the net total text after GetDis, using the currency names
                    ' CurrName and PartCurr. The helper differs only by language.
                    SetParameter(paramFields, "Per1", Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
                ElseIf currentLanguage = "en-Us" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
                End If

                SetParameter(paramFields, "Per2", frm.TypePrint)
                ' Per3 carries the express amount only when TypeExpress is "1". Otherwise it is 0.
                If frm.TypeExpress = "1" Then
                    SetParameter(paramFields, "Per3", Val(TxtExAmount.Text))
                Else
                    SetParameter(paramFields, "Per3", 0)
                End If
                ' Each of these parameters has its own Try. If setting one throws, the rest are
                ' still set and printing goes on.
                Try
                    SetParameter(paramFields, "User", UserNameEnter)
                Catch ex As Exception

                End Try
                Try
                    ' CO is False when the net total box masks its text with "*", and True
                    ' otherwise.
                    If TxtNet.PasswordChar = "*" Then
                        SetParameter(paramFields, "CO", False)
                    Else
                        SetParameter(paramFields, "CO", True)
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' GetDisNo output goes through Val, so text Val cannot read becomes 0.
                    SetParameter(paramFields, "PerBal", Val(Clsmain.GetDisNo(LblCustomerBalance.Text)))
                Catch ex As Exception

                End Try
                Try
                    SetParameter(paramFields, "CopyNo", LblCopyNo.Text)
                Catch ex As Exception

                End Try
                Try
                    SetParameter(paramFields, "DeP", Val(Price3D))
                Catch ex As Exception

                End Try

                Try
                    ' The printer name comes from the registry, and the paper size is looked up
                    ' for that printer. PrintToPrinter(1, True, 0, 0) prints one collated copy,
                    ' and start and end pages of 0 print every page. A failure here is swallowed,
                    ' so the second printer is still tried.
                    Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printinvoice")
                    Report.PrintOptions.PaperSize = Clsmain.GetPapersizeID(Report.PrintOptions.PrinterName.ToString, "lanmebex")
                    Report.PrintToPrinter(1, True, 0, 0)
                Catch ex As Exception

                End Try
                If Clsmain.GetRegValue(Clsmain.GetApplicationName, "printinvoice1") <> "" Then

                    If Clsmain.GetRegValue(Clsmain.GetApplicationName, "printinvoice1") <> "No Printer- بدون طابعه" Then
                        ' Current parameter values are saved by name before Load replaces the
                        ' report definition. Afterwards they are reapplied only to parameters
                        ' whose names also exist in the second layout.
                        Dim savedValues As New Dictionary(Of String, CrystalDecisions.Shared.ParameterValues)
                        For Each fld As ParameterFieldDefinition In Report.DataDefinition.ParameterFields
                            savedValues(fld.Name) = fld.CurrentValues
                        Next
                        ' rptDef is set only when the language matched above. The same DsReport,
                        ' with detail and company tables, feeds this layout.
                        Report.Load(rptDef)
                        Report.SetDataSource(DsReport)
                        For Each fld As ParameterFieldDefinition In Report.DataDefinition.ParameterFields
                            If savedValues.ContainsKey(fld.Name) Then fld.ApplyCurrentValues(savedValues(fld.Name))
                        Next
                        Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printinvoice1")
                        Report.PrintOptions.PaperSize = Clsmain.GetPapersizeID(Report.PrintOptions.PrinterName.ToString, "lanmebex")
                        Report.PrintToPrinter(1, True, 0, 0)
                    End If
                End If
            Else


                ' The preview branch builds its SQL as plain text because ClsReport takes a query
                ' string. The invoice code is therefore quoted through SqlLiteral instead of being
                ' passed as a parameter.
                Dim Str1 As String = ""

                Dim DsReport As New DSReport


                If IsValisProPrint() = "1" Then
                    ANS = MessageBox.Show(Clsmain.GetMsg("ItemJoinPrint"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If ANS = vbYes Then
                        Str1 = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & SqlLiteral(TxtID.Text) & " Order By ID"
                    Else
                        Str1 = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & SqlLiteral(TxtID.Text) & " and ProductItem='0' Order By ID"

                    End If
                Else
                    Str1 = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & SqlLiteral(TxtID.Text) & " Order By ID"

                End If

                Dim rpt As String = ""

                If currentLanguage = "ar-Sa" Then
                    rpt = Application.StartupPath & "\SalesInvoices.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    rpt = Application.StartupPath & "\SalesInvoicesEng.rpt"
                End If
                Dim RpClass As New ClsReport
                ' Only the invoice detail query is passed here. The company-data query used on the
                ' direct-print branch is not run on this branch.
                RpClass.SetvaluesForReport(Str1, DsReport, rpt, "ViewAllInvoice_InvoiceDetails")

                ' This local Report is a preview form and hides the form-level report object
                ' inside this branch.
                Dim Report As New FrmMainReport
                Report.CopyNo = Val(LblCopyNo.Text)
                ' The eight calls below differ only in three things: the express amount
                ' (TxtExAmount or 0), the flag (False when the net total is masked), and the
                ' Arabic or English helper for the second argument. The first argument is always
                ' 10.
                If frm.TypeExpress = "1" Then
                    If TxtNet.PasswordChar = "*" Then
                        If currentLanguage = "ar-Sa" Then
                            Report.GetValueHi5(10, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), frm.TypePrint, Val(TxtExAmount.Text), False, Val(Clsmain.GetDisNo(LblCustomerBalance.Text)))
                        ElseIf currentLanguage = "en-Us" Then
                            Report.GetValueHi5(10, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), frm.TypePrint, Val(TxtExAmount.Text), False, Val(Clsmain.GetDisNo(LblCustomerBalance.Text)))
                        End If

                    Else
                        If currentLanguage = "ar-Sa" Then
                            Report.GetValueHi5(10, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), frm.TypePrint, Val(TxtExAmount.Text), True, Val(Clsmain.GetDisNo(LblCustomerBalance.Text)))
                        ElseIf currentLanguage = "en-Us" Then
                            Report.GetValueHi5(10, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), frm.TypePrint, Val(TxtExAmount.Text), True, Val(Clsmain.GetDisNo(LblCustomerBalance.Text)))
                        End If

                    End If

                Else
                    If TxtNet.PasswordChar = "*" Then
                        If currentLanguage = "ar-Sa" Then
                            Report.GetValueHi5(10, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), frm.TypePrint, 0, False, Val(Clsmain.GetDisNo(LblCustomerBalance.Text)))
                        ElseIf currentLanguage = "en-Us" Then
                            Report.GetValueHi5(10, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), frm.TypePrint, 0, False, Val(Clsmain.GetDisNo(LblCustomerBalance.Text)))
                        End If

                    Else
                        If currentLanguage = "ar-Sa" Then
                            Report.GetValueHi5(10, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), frm.TypePrint, 0, True, Val(Clsmain.GetDisNo(LblCustomerBalance.Text)))

                        ElseIf currentLanguage = "en-Us" Then
                            Report.GetValueHi5(10, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), frm.TypePrint, 0, True, Val(Clsmain.GetDisNo(LblCustomerBalance.Text)))

                        End If
                    End If


                End If


                ' The preview opens non-modally, so the code below runs while it is still open.
                Report.Show()

            End If
            ' Stores the copy count for this invoice number and branch, passing "9".
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "9")
            BtnPrint.Enabled = True
            ' LblCopyNo was raised above, so it is at least 1 here. A user without permission 783
            ' therefore ends with the print button disabled after printing.
            If ClsPer.HasPermission(PermissionString, 783) = False Then
                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False
                End If
            End If
        Catch ex As Exception
            ' The error path re-enables printing without checking permission 783.
            BtnPrint.Enabled = True
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try


    End Function

    ''' <summary>
    ''' Needs an invoice number on screen. NEWRECORD1 does the repeat work.
    ''' </summary>
    Private Sub RepetInvoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRepetInvoice.Click
        If TxtInvoiceNo.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectRepInvoiceN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        NEWRECORD1()

    End Sub

    Private Sub ExpInvoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpInvoice.Click

        ' The expenses dialog opens modally for this invoice number. LoadDisplayExp then runs
        ' after it closes, so the display reflects any changes made in it.
        If TxtInvoiceNo.Text <> "" Then
            Dim Frm As New FrmExpeesSales
            Frm.InExp = TxtInvoiceNo.Text
            Frm.ShowDialog()

            LoadDisplayExp()
        End If

    End Sub

    Private Sub TxtSalesmanNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSalesmanNo.KeyUp
        ' On Error Resume Next makes any error while moving focus do nothing.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DTSalesman.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves on to the item box. F1 opens the search form in mode "8". A returned NOR of "0"
    ''' means nothing was picked, and the current selection is kept.
    ''' </summary>
    Private Sub CmbCarName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCarName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.F1
                Dim Frm As New FrmSearchData
                Frm.Frm = "8"
                Frm.ShowDialog()

                If Frm.NOR <> "0" Then
                    CmbCarName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim Frm As New FrmPricePurchaseItems
        Frm.GetItems(CmbItemNo.Text)
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
    End Sub

    ''' <summary>
    ''' ItemsNo and CuID are filled before the price form is created and shown. CuID takes the
    ''' customer combo's SelectedValue, not its text.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ItemsNo = CmbItemNo.Text
        CuID = CmbNameCustomers.SelectedValue
        Dim Frm As New FrmPriceSalesItems
        Frm.MdiParent = Me.MdiParent

        Frm.Show()
    End Sub

    ''' <summary>
    ''' Finds the highest InvoiceID among FrmValue=10 records in this branch and financial period
    ''' whose ReturnInvoiceID is this invoice number. A result of "0" leaves the buttons as they
    ''' are. Any other result disables delete and edit.
    ''' </summary>
    Public Function GetReturnNo()
        LblReturnInNo.Text = Clsmain.MaxAccount("Select Max(InvoiceID) from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=10 and ReturnInvoiceID=" & SqlLiteral(TxtInvoiceNo.Text))

        If LblReturnInNo.Text = "0" Then
        Else
            BtnDelete.Enabled = False
            BtnEdit.Enabled = False
        End If
    End Function

    ''' <summary>
    ''' Works the same way as GetReturnNo but for FrmValue=20 records. It also shows the number and
    ''' its caption label only when one is found.
    ''' </summary>
    Public Function GetReceiNo()
        LblRecieNo.Text = Clsmain.MaxAccount("Select Max(InvoiceID) from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=20 and ReturnInvoiceID=" & SqlLiteral(TxtInvoiceNo.Text))

        If LblRecieNo.Text = "0" Then
            LblRecieNo.Visible = False
            Label15.Visible = False
        Else
            BtnDelete.Enabled = False
            BtnEdit.Enabled = False
            LblRecieNo.Visible = True
            Label15.Visible = True
        End If
    End Function

    ''' <summary>
    ''' Doubles each single quote and wraps the value in quotes. For example, ab'c becomes 'ab''c'.
    ''' Nothing is treated as an empty string and gives ''.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        If value Is Nothing Then value = ""
        Return "'" & value.Replace("'", "''") & "'"
    End Function

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim Frm As New FrmReportOfVouchersReceipt
        Frm.MdiParent = Me.MdiParent
        Frm.InvID = TxtInvoiceNo.Text
        Frm.Show()
    End Sub

    ''' <summary>
    ''' Enter moves to the car combo. F1 opens the search form in mode "1" and applies the pick
    ''' unless NOR is "0".
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbCarName.Focus()
            Case Keys.F1
                Dim Frm As New FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()

                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Enter moves focus to the item discount box.
    ''' </summary>
    Private Sub TxtPriceSalsman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPriceSalsman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDiscountItems.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' The delivery report form is given the invoice number before it is shown as an MDI child.
    ''' </summary>
    Private Sub TSDeliveryReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSDeliveryReport.Click
        Dim FrmDelivery As New FrmReportOfDeliverySalesInvoices
        FrmDelivery.MdiParent = Me.MdiParent
        FrmDelivery.GetInvo(TxtInvoiceNo.Text)
        FrmDelivery.Show()
    End Sub


    Private Sub CmbItemNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' While BtnSave is enabled, the typed item number is used. Otherwise the ItemID of the current
    ''' grid row is used, but only if the grid has rows.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If BtnSave.Enabled Then
            If CmbItemNo.Text.Trim <> "" Then
                Dim frm As New FrmImageItems
                frm.GETITEMSNO(CmbItemNo.Text)
                frm.Show()
            End If
        Else
            If DGVINVOICE.Rows.Count > 0 Then
                Dim frm As New FrmImageItems
                frm.GETITEMSNO(DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString)
                frm.Show()
            End If
        End If
    End Sub

    Private Sub FrmArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmArchive.Click
        BTNARCHIVERECORED()
    End Sub

    ''' <summary>
    ''' Does nothing without an invoice number. Otherwise it opens the document scanner modally for
    ''' this number with FrmR set to 6.
    ''' </summary>
    Public Sub BTNARCHIVERECORED()
        If TxtInvoiceNo.Text <> "" Then
            Dim FRM As New FrmScanerDoc
            FRM.DocNoR = TxtInvoiceNo.Text
            FRM.FrmR = 6
            FRM.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the add-item button, so the line can be added from the keyboard.
    ''' </summary>
    Private Sub TxtNetItems_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNetItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

End Class
