Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmReceiptSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the entered quantity was too large and has been cut down to what is
    ''' still available; it returns False when the quantity fits and also when an exception is
    ''' caught, because the result is set to False before any work.
    ''' </summary>
    Public Function CheckQty() As Boolean
        Try

            CheckQty = False
            Dim CheckQty1 As String
            Dim Qt As String = "0"

            ' When GetSalesmanHisGoods returns 0, the available quantity is looked up for the
            ' selected warehouse; otherwise warehouse 0 is passed. In both cases the quantity from
            ' GetDeliveryQty and the SumQty value for the same item, warehouse, unit and batch are
            ' subtracted, leaving the remainder for this sales invoice.
            If Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then
                CheckQty1 = CStr(Clsmain.GetQuantityReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "9", CmbBatchNo.SelectedValue) - GetDeliveryQty() - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbUnitName.SelectedValue, CmbBatchNo.SelectedValue)))


            Else
                CheckQty1 = CStr(Clsmain.GetQuantityReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, 0, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "9", CmbBatchNo.SelectedValue) - GetDeliveryQty() - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbUnitName.SelectedValue, CmbBatchNo.SelectedValue)))


            End If


            ' Val of the unit factor is compared with "0", so a blank or zero factor leaves Qt at
            ' "0" instead of dividing by zero.
            If Val(TxtQtyFill.Text) = "0" Then

            Else
                ' Turns the remainder into counts of the selected unit, rounded to two places, by
                ' dividing by the factor in TxtQtyFill. Example: a remainder of 25 with a factor
                ' of 12 gives 2.08.
                Qt = Math.Round(Val(Val(CheckQty1) / Val(TxtQtyFill.Text)), 2)

            End If

            ' If the typed quantity is larger than the available quantity, the user is told the
            ' available amount and TxtQty is overwritten with it. A Qt of "0" forces any positive
            ' quantity down to 0.
            If Val(TxtQty.Text) > Val(Qt) Then
                MessageBox.Show(Clsmain.GetMsg("QrtChekSalesDel") & vbNewLine & Clsmain.GetMsg("AtualQtyNDel") & Qt, Clsmain.GetMsg("HeaderRepN"))
                TxtQty.Text = Qt
                CheckQty = True

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function
    ''' <summary>
    ''' Has no declared return type, so it returns Object. When the query finds no matching row the
    ''' result is Nothing, which CheckQty's subtraction treats as 0.
    ''' </summary>
    Public Function GetDeliveryQty()
        Dim cmd As New SqlCommand
        Dim Con As New SqlConnection
        Con.ConnectionString = SqlConstring
        cmd.Connection = Con
        ' This correlated subquery adds up Quantity*QuantityFull over rows that point back to this
        ' sales invoice through ReturnInvoiceID with FrmValue 20. The row whose InvoiceCode equals
        ' TxtID is left out, so re-checking an invoice that is already saved does not count its
        ' own lines against itself.
        Dim DeliveredQtySql As String = "isnull(" & "(select  Sum(Quantity*QuantityFull) from       ViewAllInvoice_InvoiceDetails where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID " & _
        " and WarehouseID=AllInvoicesDetails.WarehouseID and BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & " and ReturnInvoiceID=@InvoiceSalesNo and FrmValue=20 and InvoiceCode<>@InvoiceCode)" & ",0)"
        ' Does the same sum for FrmValue 10 rows with no exclusion. ISNULL turns a sum over no
        ' rows into 0, so adding the two sums never gives NULL.
        Dim ReturnedQtySql As String = "isnull(" & "(select  Sum(Quantity*QuantityFull) from       ViewAllInvoice_InvoiceDetails where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID " & _
                " and WarehouseID=AllInvoicesDetails.WarehouseID and BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & " and ReturnInvoiceID=@InvoiceSalesNo and FrmValue=10)" & ",0)"
        Con.Open()
        ' The outer query looks only at lines of the FrmValue 9 invoice whose InvoiceID is the
        ' number typed in TxtInvoiceSalesNo. Both subqueries are evaluated against each such line.
        cmd.CommandText = "Select " & ReturnedQtySql & "+" & DeliveredQtySql & " as Quantity from AllInvoicesDetails where ItemID = @ItemID And UnitID=@UnitID" & _
        " And  WareHouseID = @WarehouseID And BatchNo=@BatchNo " & _
        " And InvoiceCode in (Select InvoiceCode from AllInvoices where  BranchID= " & BranchID & " And InvoiceID =@InvoiceSalesNo And FrmValue=9)"
        cmd.Parameters.AddWithValue("@InvoiceSalesNo", TxtInvoiceSalesNo.Text)
        cmd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
        ' Appending "" turns a Nothing SelectedValue into an empty string. Without it AddWithValue
        ' would get a null value before the command runs.
        cmd.Parameters.AddWithValue("@UnitID", CmbUnitName.SelectedValue & "")
        cmd.Parameters.AddWithValue("@WarehouseID", CmbWarehoseName.SelectedValue & "")
        cmd.Parameters.AddWithValue("@BatchNo", CmbBatchNo.SelectedValue & "")
        Dim rd As SqlDataReader
        rd = cmd.ExecuteReader
        Dim Quantity As Object
        ' Only the first returned row is read. If the invoice has several lines with the same
        ' item, unit, warehouse and batch, only one of them gives the figure.
        If rd.Read Then

            Quantity = Val(rd.Item(0).ToString)

        End If
        rd.Close()
        Con.Close()
        Return Quantity
    End Function
    ''' <summary>
    ''' Shared by both invoice-number boxes. It lets through Enter (13), character 0, Backspace (8)
    ''' and any character IsNumeric accepts. Every other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress, TxtInvoiceSalesNo.KeyPress
        Dim KeyAsc As Integer
        If Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar) Then
            KeyAsc = 0
        Else
            KeyAsc = 1
        End If

        If KeyAsc <> 0 Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Looks up the code typed into CmbItemNo as a unit barcode when Ty is "0" and as a batch
    ''' number for any other Ty. It returns True only when a row is found and the form has been
    ''' filled without error. Exceptions are swallowed, leaving False.
    ''' </summary>
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Dim Con As New SqlConnection
        Dim dr As SqlDataReader = Nothing
        Try
            GetBarcodeUnitItems = False
            Con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = Con
            Con.Open()
            If Ty = "0" Then

                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=" & BranchID & ""
            Else
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=" & BranchID & ""
            End If
            cmd.Parameters.AddWithValue("@Code", CmbItemNo.Text)

            dr = cmd.ExecuteReader()
            If dr.Read Then
                ' The code in the combo is replaced by the real item ID before the lists are
                ' filled, because each fill below filters on CmbItemNo.Text.
                CmbItemNo.Text = dr.Item("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = dr.Item("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = dr.Item("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                ' The per-item tax is the row's AmountVan times the rate in ProTax. For example,
                ' 10 × 0.15 gives 1.5.
                TxtTaxPerItem.Text = Val(dr.Item("AmountVan").ToString) * Val(ProTax)
                ' The unit is selected only after the unit list has been filled for the new item,
                ' so that SelectedValue can match an entry.
                CmbUnitName.SelectedValue = CInt(Val(dr.Item("UnitID").ToString))
                ' Stock comes from a normal warehouse when no salesman is selected or when
                ' GetSalesmanHisGoods returns 0. Otherwise the warehouse box is locked to a text
                ' caption with value 0, which matches the warehouse 0 that CheckQty passes in that
                ' case.
                If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If

                    CmbWarehoseName.Enabled = True
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                    ' A nonzero WarehousePosID fixes the warehouse to that value and stops the
                    ' user from changing it.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                Else
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                    CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                    CmbWarehoseName.SelectedValue = 0
                End If
                ' The batch list depends on the warehouse selected above, so it has to be loaded
                ' after that choice. Only then can the row's batch number be selected.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = dr.Item("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            dr.Close()
            Con.Close()
        Catch ex As Exception
        Finally
            ' Closes the reader and connection again on every path, including after an exception.
            ' This also repeats the closes already done on the normal path.
            If dr IsNot Nothing Then dr.Close()
            Con.Close()
        End Try


    End Function
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Item codes and barcodes are typed in Latin characters, so the keyboard layout is
            ' switched to English whenever the item box gets focus. Any failure is ignored.
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
    Public Function BTNPRINTED()
        Try

            Dim strSQLString As String = ""
            Dim Ds As Reports.DSReport = New Reports.DSReport
            Dim Frm As Reports.FrmMainReport = New Reports.FrmMainReport
            Dim Rpt As String = ""
            ' When the ChprintReceipt setting is "True" or Chprintinvoice is "False", the invoice
            ' is shown in the report viewer. Otherwise it is sent straight to the configured
            ' printer without a preview.
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintReceipt") = "True" Or Clsmain.GetRegValue(Clsmain.GetApplicationName(), "Chprintinvoice") = "False" Then
                strSQLString = "Select InvNo as InvoiceID, RInvNo as ReturnInvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode Order By ID"
                Dim Da As SqlDataAdapter = New SqlDataAdapter(strSQLString, SqlConstring)
                Da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
                Da.Fill(Ds, "ViewAllInvoice_InvoiceDetails")
                Dim Path As String = ""
                Dim S As Reports.ClsReport = New Reports.ClsReport

                If currentLanguage = "ar-Sa" Then
                    Path = Application.StartupPath & "\DeliverySalesInvoices.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    Path = Application.StartupPath & "\DeliverySalesInvoicesEng.rpt"
                End If
                S.SetvaluesForReport("", Ds, Path, "ViewAllInvoice_InvoiceDetails")
                ' Report code "2" is passed to the viewer when receipt printing is on, and "14" in
                ' every other case that reaches this branch.
                If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintReceipt") = "True" Then
                    Rpt = "2"

                Else
                    Rpt = "14"
                End If

                ' The flag passed with the amount in words is False when the net total box masks
                ' its text with "*" and True otherwise. The direct-print path sends the same flag
                ' as the CO parameter.
                If TxtNet.PasswordChar = "*" Then

                    If currentLanguage = "ar-Sa" Then
                        Frm.GetValueHi(Rpt, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)
                    ElseIf currentLanguage = "en-Us" Then
                        Frm.GetValueHi(Rpt, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)
                    End If
                Else
                    If currentLanguage = "ar-Sa" Then
                        Frm.GetValueHi(Rpt, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)
                    ElseIf currentLanguage = "en-Us" Then
                        Frm.GetValueHi(Rpt, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)
                    End If
                End If

                Frm.Show()
            Else
                ' The print button stays disabled while the direct print is running. It is enabled
                ' again after success and in the Catch block.
                BtnPrint.Enabled = False
                Dim ConSQL As New SqlConnection
                ConSQL.ConnectionString = SqlConstring
                strSQLString = "Select InvNo as InvoiceID, RInvNo as ReturnInvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode Order By ID"
                Dim Da As SqlDataAdapter = New SqlDataAdapter(strSQLString, ConSQL)
                Da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
                Da.Fill(Ds, "ViewAllInvoice_InvoiceDetails")

                ' Company data is combined with branch data here. The branch phone and fax are
                ' added after the company's, the branch image replaces the company image when it
                ' is not NULL, and the branch VAT number is used unless it is an empty string.
                strSQLString = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=" & BranchID & ") as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=" & BranchID & ") as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ")='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ") End as CIVATNo FROM ViewCompanyData"
                Dim DaCom As SqlDataAdapter = New SqlDataAdapter(strSQLString, ConSQL)
                DaCom.Fill(Ds, "ViewCompanyData")

                Dim Path As String = ""

                If currentLanguage = "ar-Sa" Then
                    Path = Application.StartupPath & "\DeliverySalesInvoices.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    Path = Application.StartupPath & "\DeliverySalesInvoicesEng.rpt"
                End If
                Report.Load(Path)
                Report.SetDataSource(Ds)
                paramFields = Report.DataDefinition.ParameterFields
                ' Per is always 1 and Per1 holds the net amount in words in the current language.
                SetParameter(paramFields, "Per", 1)
                If currentLanguage = "ar-Sa" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
                ElseIf currentLanguage = "en-Us" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
                End If
                ' Each optional parameter is set in its own Try, so a report that lacks User, CO
                ' or DeP still prints.
                Try
                    SetParameter(paramFields, "User", UserNameEnter)
                Catch ex As Exception

                End Try

                Try
                    If TxtNet.PasswordChar = "*" Then
                        SetParameter(paramFields, "CO", False)
                    Else
                        SetParameter(paramFields, "CO", True)
                    End If
                Catch ex As Exception

                End Try
                Try
                    SetParameter(paramFields, "DeP", Val(Price3D))
                Catch ex As Exception

                End Try
                ' The printer name comes from the "printinvoice" setting, and the paper size is
                ' looked up for that printer by name.
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printinvoice")
                Report.PrintOptions.PaperSize = Clsmain.GetPapersizeID(Report.PrintOptions.PrinterName.ToString, "lanmebex")

                ' Prints one collated copy. Start and end pages of 0 print the whole report.
                Report.PrintToPrinter(1, True, 0, 0)
            End If
            ' Runs after either path, preview or direct print, and passes "20" along with the
            ' invoice number and branch.
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "20")
            BtnPrint.Enabled = True
        Catch ex As Exception
            BtnPrint.Enabled = True
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function

End Class
