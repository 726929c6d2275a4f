' Builds and edits the lines of a return invoice held in the in-memory table TbD, which is bound
' to DGVINVOICE. It also looks items up by barcode or batch, limits the return quantity to what
' the original sales invoice still allows, locks editing by posting rules and prints the return
' report. A typical entry runs GetBarcodeUnitItems to fill the item, unit, warehouse and batch
' combos, CheckQty to cap TxtQty, then BtnAddItem_Click to add or merge a row. SUMTotal and
' FillData run after that. The add path shares DeleteROW, SerialNoR, NotesItemR and EmpID with the
' rest of the form, and printing shares LblCopyNo.
Option Strict Off
Imports System.Data.SqlClient
Imports Reports
Partial Public Class FrmReturnInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty item number only moves focus back to the item box. Otherwise ValidationsData must
    ''' pass before anything reaches TbD.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
        Else
            Try
                Dim I As Integer = 0
                If ValidationsData() = True Then

                    ' An empty DeleteROW means a new entry. A non-empty value holds the index of a
                    ' row already picked for editing.
                    If DeleteROW = "" Then
                        ' IsValis returns an empty string when no existing line matches this item,
                        ' unit, warehouse, batch and price. Otherwise its result is turned into a
                        ' row index with CInt further down.
                        If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)) = "" Then
                            Dim DRow As DataRow
                            DRow = TbD.NewRow
                            DRow("ItemID") = CmbItemNo.Text
                            ' The batch is added to the shown name so that lines for different
                            ' batches of one item can be told apart, for example "Name # B12".
                            If CmbBatchNo.SelectedValue = "" Then
                                DRow("CmbItemNameD") = CmbItemName.Text
                            Else
                                DRow("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                            End If
                            DRow("UnitID") = CmbUnitName.SelectedValue
                            DRow("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                            DRow("QuantityBouns") = 0
                            DRow("Quantity") = Val(TxtQty.Text)
                            DRow("Price") = Math.Round(Val(TxtPrice.Text), 3)
                            ' The total uses the raw values and is then rounded to 3 decimals. For
                            ' example, quantity 3 at price 0.3337 gives 1.0011, stored as 1.001.
                            DRow("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                            DRow("DiscountDetails") = 0
                            DRow("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                            DRow("QuantityFull") = Val(TxtQtyFill.Text)
                            ' The cost price comes from Clsmain.PricsItems with mode 2 for this
                            ' item, unit and branch, rounded to 3 decimals.
                            DRow("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                            DRow("OtherPrice") = 0
                            DRow("OfferItem") = Val(TxtOfferNo.Text)
                            DRow("ProductItem") = 0
                            DRow("SerialNo") = SerialNoR
                            DRow("NotesItem") = NotesItemR
                            DRow("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                            DRow("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                            DRow("EmployeeID") = EmpID
                            DRow("BatchNo") = CmbBatchNo.SelectedValue
                            DRow("ItemSpID") = "" '''''''''''' Not IN USE HERE
                            DRow("SpeciaQty") = 0 '''''''''''' Not IN USE HERE
                            TbD.Rows.Add(DRow)
                            ' The grid is bound to TbD again after each add, so the new row shows
                            ' and RowsAdded renumbers the lines.
                            DGVINVOICE.DataSource = TbD
                            ClearText()
                            MoveRow(1)
                        Else
                            ' When a matching line already exists and IsValisJoinItem allows it,
                            ' the user chooses between a separate line (Yes) and merging into the
                            ' existing line (No).
                            If IsValisJoinItem(CmbItemNo.Text) = True Then
                                ' Under Option Strict Off, the dialog result is stored in a String
                                ' and compared with vbYes through implicit conversion.
                                Dim s As String = MessageBox.Show(Clsmain.GetMsg("ItemRepetN") & vbNewLine & Clsmain.GetMsg("AddItemsN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                If s = vbYes Then
                                    ' This block is the same as the new-line branch above. Any
                                    ' change to the row layout must be made in both places.
                                    Dim DRow As DataRow
                                    DRow = TbD.NewRow
                                    DRow("ItemID") = CmbItemNo.Text
                                    If CmbBatchNo.SelectedValue = "" Then
                                        DRow("CmbItemNameD") = CmbItemName.Text
                                    Else
                                        DRow("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                                    End If
                                    DRow("UnitID") = CmbUnitName.SelectedValue
                                    DRow("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                                    DRow("QuantityBouns") = 0
                                    DRow("Quantity") = Val(TxtQty.Text)
                                    DRow("Price") = Math.Round(Val(TxtPrice.Text), 3)
                                    DRow("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                                    DRow("DiscountDetails") = 0
                                    DRow("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                                    DRow("QuantityFull") = Val(TxtQtyFill.Text)
                                    DRow("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                                    DRow("OtherPrice") = 0
                                    DRow("OfferItem") = Val(TxtOfferNo.Text)
                                    DRow("ProductItem") = 0
                                    DRow("SerialNo") = SerialNoR
                                    DRow("NotesItem") = NotesItemR
                                    DRow("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                                    DRow("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                                    DRow("EmployeeID") = EmpID
                                    DRow("BatchNo") = CmbBatchNo.SelectedValue
                                    DRow("ItemSpID") = "" '''''''''''' Not IN USE HERE
                                    DRow("SpeciaQty") = 0 '''''''''''' Not IN USE HERE
                                    TbD.Rows.Add(DRow)
                                    DGVINVOICE.DataSource = TbD
                                    ClearText()
                                    MoveRow(1)
                                Else
                                    ' On No, the matching row found by IsValis is passed to
                                    ' EditInvoice instead of adding a duplicate.
                                    I = CInt(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                                    EditInvoice(I)
                                    ClearText()
                                End If
                            Else
                                ' For items that cannot be joined, a matching entry always merges
                                ' into the existing row.
                                I = CInt(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                                EditInvoice(I)
                                ClearText()
                            End If
                        End If
                    Else
                        ' Edit mode: the row index kept in DeleteROW goes straight to EditInvoice.
                        EditInvoice(CInt(DeleteROW))
                        ClearText()
                    End If
                    ' Every successful path recomputes totals and resets DeleteROW, so the next
                    ' click adds a new line. The tax and batch controls are hidden until the next
                    ' lookup shows them again.
                    SUMTotal()
                    FillData()
                    DeleteROW = ""
                    CmbItemNo.Focus()
                    TxtTaxPerItem.Visible = False
                    LblPerTax.Visible = False
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                End If
            Catch ex As Exception
                ' Failures, such as CInt on a non-numeric IsValis result, are reported and leave
                ' TbD as it was after the last completed step.
                MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Selects the first cell of the last grid row so the newest line is in view. Errors are
    ''' swallowed, so a failed selection never blocks adding items.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If (DGVINVOICE.Rows.Count > 0) Then

                Dim x As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, x)

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Disables edit and delete once today is past the invoice date plus PostDayNo days. Both dates
    ''' are formatted year first, so they are compared as strings. For example, with PostDayNo 3 the
    ''' invoice locks on the fourth day after its date.
    ''' </summary>
    Sub PostDone()
        Dim DateNow As String = Format(Now(), "yyyy/MM/dd")
        Dim PostDate As String = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        If DateNow > PostDate Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Users without permission 342 are also locked out when DocmentPost reports the document
        ' (type 31) as posted, which means a nonzero result.
        If ClsPer.HasPermission(PermissionString, 342) = False Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 31) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If

        ' The label shows the resulting protection level: delete allowed means low, only edit
        ' allowed means medium, and neither means high.
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink

        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki

        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow

        End If
    End Sub
    ''' <summary>
    ''' Renumbers column S from 1 over all real rows after every addition and skips the new-row
    ''' placeholder, so the numbers stay consecutive.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim I As Integer = 1
            For Each r As Windows.Forms.DataGridViewRow In Me.DGVINVOICE.Rows
                If (Not r.IsNewRow) Then
                    r.Cells("S").Value = I
                    I += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the search report in mode 1 under the same MDI parent and hides this form instead of
    ''' closing it.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim Report As New FrmReportOfBookingReturnCustomer
        Report.GetTypeAddjR(1)
        Report.MdiParent = Me.MdiParent
        Report.Show()
        Me.Hide()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Returns "1" as soon as any grid row has a ProductItem other than "0", and "" otherwise. Rows
    ''' added on this form always carry 0.
    ''' </summary>
    Function IsValisPro() As String
        Dim II As String = ""
        Try
            For Each r As Windows.Forms.DataGridViewRow In Me.DGVINVOICE.Rows
                If r.Cells("ProductItem").Value <> "0" Then
                    II = "1"
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
        Return II
    End Function
    ''' <summary>
    ''' Raises the copy counter before building the report and keeps Print disabled while it runs.
    ''' The query selects all detail rows of the invoice code in TxtID, ordered by ID.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim Qu As String = ""
            Dim RPT As New DSReport
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            Dim reportPath As String
            Qu = "Select InvNo as InvoiceID, RInvNo as ReturnInvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & Val(TxtID.Text) & " Order By ID"

            reportPath = ""
            ' The report file depends on the UI language. Any other language leaves reportPath
            ' empty.
            If currentLanguage = "ar-Sa" Then
                reportPath = Application.StartupPath & "\BookingInvoiceReturn.rpt"
            ElseIf currentLanguage = "en-Us" Then
                reportPath = Application.StartupPath & "\BookingInvoiceReturnEng.rpt"
            End If

            Dim R As New ClsReport
            R.SetvaluesForReport(Qu, RPT, reportPath, "ViewAllInvoice_InvoiceDetails")
            Dim Re As New FrmMainReport

            Re.CopyNo = Val(LblCopyNo.Text)

            ' Value 14 carries the net amount in words. When TxtNet is masked the last flag is
            ' False, otherwise True. In the unmasked case the English wording is used for both
            ' languages.
            If TxtNet.PasswordChar = "*" Then 'ForSecurity
                If currentLanguage = "ar-Sa" Then
                    Re.GetValueHi(14, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)
                ElseIf currentLanguage = "en-Us" Then
                    Re.GetValueHi(14, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)
                End If
            ElseIf currentLanguage = "ar-Sa" Then

                Re.GetValueHi(14, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)
            ElseIf currentLanguage = "en-Us" Then

                Re.GetValueHi(14, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)
            End If
            Re.Show()

            ' The copy count is saved with document type 31. Without permission 788, Print stays
            ' disabled from then on, because the counter was just raised to at least 1 when it
            ' started at 0 or more.
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, 31)
            BtnPrint.Enabled = True
            If ClsPer.HasPermission(PermissionString, 788) = False Then
                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False
                End If
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' The returnable amount is the quantity GetQuantityReturn reports for the original sales
    ''' invoice (type 30), minus what SumQty finds already entered for the same item, warehouse and
    ''' batch. That amount is divided by the QuantityFull factor and rounded to 2 decimals. Returns
    ''' True when TxtQty was lowered or an error occurred.
    ''' </summary>
    Function CheckQty() As Boolean
        Try
            CheckQty = False
            Dim Qtt As String = ""
            Dim Check As String = "0"
            Qtt = Clsmain.GetQuantityReturn(CmbItemNo.Text, "", CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 30, CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
            ' With a zero factor, Check stays "0", so any positive quantity is capped to 0.
            If Val(TxtQtyFill.Text) = "0" Then
            Else
                Check = Math.Round(Val(Val(Qtt) / Val(TxtQtyFill.Text)), 2)
            End If
            ' Example: 10 returnable with factor 4 gives 2.5. An entry of 3 shows the message,
            ' sets TxtQty to 2.5 and returns True.
            If Val(TxtQty.Text) > Val(Check) Then
                MessageBox.Show(Clsmain.GetMsg("QrtChekSales") & vbNewLine & Clsmain.GetMsg("AtualQtyN") & Check, Clsmain.GetMsg("HeaderRepN"))
                TxtQty.Text = Check
                CheckQty = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            CheckQty = True
        End Try
    End Function
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress, TxtInvoiceSalesNo.KeyPress
        ' Lets through only digits, Enter (13), Backspace (8) and char 0. Every other key is
        ' discarded.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' When Ty is "0" the text in CmbItemNo is matched against unit barcodes, otherwise against
    ''' batch numbers, as a parameter within the current branch. The first match replaces the code
    ''' with the real item ID and fills the dependent combos. Returns True only when a row was read
    ''' and processed without error.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try

            GetBarcodeUnitItems = False
            Dim SqlConnection1 As New SqlConnection
            SqlConnection1.ConnectionString = SqlConstring
            Dim comand As New SqlCommand
            comand.Connection = SqlConnection1
            SqlConnection1.Open()
            If Ty = "0" Then
                comand.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=" & BranchID & ""
            Else
                comand.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=" & BranchID & ""

            End If
            comand.Parameters.AddWithValue("@Code", CmbItemNo.Text)

            Dim Reader As SqlDataReader
            Reader = comand.ExecuteReader
            If Reader.Read Then

                CmbItemNo.Text = Reader("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = Reader("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = Reader("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                ' The per-item tax is AmountVan multiplied by ProTax.
                TxtTaxPerItem.Text = Val(Reader("AmountVan").ToString) * Val(ProTax)
                ' The unit is selected after FILLCOMBOBOXUNIT8 has loaded this item's units, so
                ' the value can be found in the list.
                CmbUnitName.SelectedValue = CInt(Val(Reader("UnitID").ToString))

                ' The warehouse can be chosen only with no salesman, or with a salesman for whom
                ' GetSalesmanHisGoods returns 0. Otherwise the box is locked, shows a message and
                ' carries value 0.
                If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then

                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    CmbWarehoseName.Enabled = True
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                    ' A nonzero WarehousePosID forces that warehouse and locks the choice.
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
                ' Batches are loaded only after the warehouse is settled, because the list depends
                ' on it. The reader's batch is selected afterwards.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)


                CmbBatchNo.SelectedValue = Reader("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            Reader.Close()
            SqlConnection1.Close()


        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Switches the keyboard layout to English on focus so codes and barcodes are typed in Latin
    ''' characters. Any failure is ignored.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
End Class
