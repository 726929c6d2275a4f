' Drives the cashier sales-invoice form's grid and invoice loading. Clicking a normal grid row can
' delete it, after an optional FrmDeleteItemCashier check and a confirmation, and then recompute
' offers and totals; otherwise it copies the row into the entry controls for editing. Clicking the
' serial column opens FrmInvoiceSerialNo, which exchanges data with the row through the form-level
' fields SerialNoR, NotesItemR and EmpID. LoadDispayInvoices reads one invoice header by branch,
' financial period and number, then refreshes the grid and totals. Smaller helpers open the cash
' drawer through a printed report, start a new invoice, show the barcode window and keep the last
' invoice summary in application settings.
Imports Accounting.Ledger
Imports System.Data.SqlClient
Imports BasicData.ClsBasics
Imports System.Linq
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order matters: the row-kind checks come first and the serial-column handling last, so
    ''' one click can both load a row and open the serial dialog. Any exception is swallowed
    ''' silently.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Rows whose OfferItem is anything but "0" cannot be edited or deleted here; clicking
            ' them only clears the entry controls.
            If DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString = "0" Then
                If BtnSave.Enabled = True Then
                    DeleteROW = ""
                    DeleteROW = e.RowIndex.ToString
                    ' Without permission 346, the dialog must leave DeleteDone non-empty or the
                    ' click is abandoned. This gate applies to any click on an editable row, not
                    ' only the Delete column. DeleteDone is reset so the next click asks again.
                    If ClsPer.HasPermission(PermissionString, 346) = False Then
                        Dim TT As New FrmDeleteItemCashier
                        TT.ShowDialog()
                        If DeleteDone = "" Then
                            Exit Sub
                        End If
                        DeleteDone = ""
                    End If
                    If e.ColumnIndex = Me.DGVINVOICE.Columns("Delete").Index Then
                        ' Button2 (No) is the default, so pressing Enter does not delete.
                        Dim result As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                        If result = vbYes Then
                            ' Item and batch are read before RemoveAt, because CurrentRow moves to
                            ' another row once this one is gone.
                            Dim RowItemID As String = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                            Dim BatchNo As String = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                            DGVINVOICE.Rows.RemoveAt(DeleteROW)
                            Call DeleteMulteRows(DGVINVOICE, RowItemID, BatchNo)
                            ' Offers are recalculated before totals, so SUMTotal sums the grid
                            ' after offer rows have been adjusted.
                            GetOfferPrice("D")
                            SUMTotal()
                            FillData()
                            DeleteROW = ""
                            ClearText()
                            DeletePermission()
                            CmbItemNo.Focus()
                        End If
                    Else
                        ' Only rows with SNo "0" are loaded into the entry controls; other rows
                        ' fall through to the photo and serial handling.
                        If DGVINVOICE.CurrentRow.Cells("SNo").Value.ToString = "0" Then
                            TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                            CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                            ' Only "ar-Sa" and "en-Us" fill the name, unit and warehouse lists;
                            ' any other language leaves them as they were.
                            If currentLanguage = "ar-Sa" Then
                                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                                Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                                Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                            ElseIf currentLanguage = "en-Us" Then
                                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                                Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                                Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                            End If
                            ' The unit and warehouse lists must already be filled for these
                            ' SelectedValue assignments to match. Val then CInt turns an empty
                            ' cell into 0.
                            CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                            CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                            ' The batch list depends on the selected warehouse, so the warehouse
                            ' is set first.
                            Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                            CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                            TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
                            ' The catalogue price is replaced two lines later by the row's stored
                            ' Price, so the displayed price is the row's value rounded to 3
                            ' decimals.
                            TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)
                            TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                            TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                            TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 3)
                            TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 3)
                            TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 3)
                            ' The row's serials, notes and employee are held in form fields while
                            ' the row is being edited.
                            SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                            NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                            EmpID = DGVINVOICE.CurrentRow.Cells("EmployeeID").Value.ToString
                            TxtQty.Focus()
                        End If
                    End If
                End If
                ' Runs for every click on a normal row, whether or not it was loaded or deleted.
                Call SHOWPHOTOITEMS()
            Else
                ClearText()
            End If
            ' Checked for every row, offer rows included.
            If e.ColumnIndex = Me.DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                EmpID = DGVINVOICE.CurrentRow.Cells("EmployeeID").Value.ToString

                Dim TT As New FrmInvoiceSerialNo
                ' The serial dialog is editable only while BtnSave is enabled; otherwise it opens
                ' read-only with no new rows allowed.
                If BtnSave.Enabled = True Then
                    TT.DGVINVOICE.ReadOnly = False
                    TT.TxtNote.ReadOnly = False
                    TT.BtnSave.Enabled = True
                    TT.DGVINVOICE.AllowUserToAddRows = True
                Else
                    TT.DGVINVOICE.ReadOnly = True
                    TT.TxtNote.ReadOnly = True
                    TT.BtnSave.Enabled = False
                    TT.DGVINVOICE.AllowUserToAddRows = False
                End If
                TT.IID = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                TT.ShowDialog()
                ' Whatever the dialog left in SerialNoR, NotesItemR and EmpID is written back to
                ' the row. If it changed nothing, the values read above are restored.
                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                DGVINVOICE.CurrentRow.Cells("EmployeeID").Value = EmpID
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An empty handler suppresses the grid's default data-error message box.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub LoadDispayInvoices()
        Dim SqlCn As New SqlConnection
        Dim SqlDR As SqlDataReader = Nothing
        Try
            Dim SqlCm As SqlCommand
            SqlCn.ConnectionString = SqlConstring
            If SqlCn.State = ConnectionState.Closed Then
                SqlCn.Open()
            End If
            SqlCm = New SqlCommand
            SqlCm.Connection = SqlCn
            ' FrmValue=9 limits the lookup to this form's invoice kind. Values are passed as
            ' parameters, not concatenated.
            SqlCm.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=9 and InvoiceID=@InvoiceID"
            SqlCm.Parameters.AddWithValue("@BranchID", BranchID)
            SqlCm.Parameters.AddWithValue("@FinancialID", FinancialID)
            SqlCm.Parameters.AddWithValue("@InvoiceID", TxtSeachInNo.Text)
            SqlDR = SqlCm.ExecuteReader()
            ' Only the first matching row is used. With no match, the search box is cleared for
            ' another try.
            If SqlDR.Read Then
                TxtID.Text = SqlDR("InvoiceCode").ToString
                TxtInvoiceNo.Text = SqlDR("InvoiceID").ToString
                DTInvoice.Text = SqlDR("DateGr").ToString
                TxtTime.Text = SqlDR("TimeIN").ToString
                CmbPrice.SelectedIndex = SqlDR("PriceID").ToString
                CmbTypeInvoice.SelectedIndex = SqlDR("PayType").ToString
                ' A non-zero PrCuID is a registered customer, whose name comes from
                ' ProviderCustomers. Zero means a free-text name stored on the invoice, and ProTax
                ' is forced to "1".
                If SqlDR("PrCuID").ToString <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", SqlDR("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", SqlDR("PrCuID").ToString)
                    End If
                    ' This relies on setting Text above having selected the customer, since
                    ' SelectedValue is what gets passed.
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue))
                Else
                    ProTax = "1"
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = SqlDR("CustomerName").ToString
                End If
                CmbFund.SelectedValue = CInt(Val(SqlDR("CashierID").ToString))
                CmbNameSalesman.SelectedValue = CInt(Val(SqlDR("SalesManCode").ToString))
                ' Header amounts are rounded to 2 decimals, e.g. 10.126 shows as 10.13, before
                ' GetDis formats the totals.
                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(SqlDR("TotalInv").ToString), 2))
                TxtDiscountAmount.Text = Math.Round(Val(SqlDR("DiscountInv").ToString), 2)
                TxtTaxTotal.Text = Math.Round(Val(SqlDR("TaxAmount").ToString), 2)
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(SqlDR("NetInv").ToString), 2))
                BTNENABLEDTRUE()
            Else
                TxtSeachInNo.Text = ""
                TxtSeachInNo.Focus()
            End If
            ' The reader and connection are closed before the grid and totals are rebuilt. Those
            ' refreshes run even when no invoice was found.
            SqlCm.Dispose()
            SqlDR.Close()
            SqlCn.Close()
            FillGridAdju()
            SUMTotal()
            FillData()
        Catch ex As Exception
            ' The reader is closed only if ExecuteReader got far enough to create it.
            If SqlDR IsNot Nothing Then SqlDR.Close()
            SqlCn.Close()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub

    ''' <summary>
    ''' Prints one collated copy, all pages, of OpenCashDrower.rpt to the printer stored under
    ''' "printcashier". Nothing happens when that value is empty, print errors are ignored, and
    ''' focus always returns to the item box.
    ''' </summary>
    Function OpenCashDrower()
        Try
            If Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier") <> "" Then
                Report.Load(Application.StartupPath & "\OpenCashDrower.rpt")
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier")
                Report.PrintToPrinter(1, True, 0, 0)
            End If
        Catch ex As Exception
        End Try
        CmbItemNo.Focus()
    End Function

    Public Sub NewInvoice()
        ' A loaded invoice (search box filled and disabled) is reset in place. Otherwise a fresh
        ' form opens under the same MDI parent and this one stays as it is.
        If TxtSeachInNo.Text <> "" And TxtSeachInNo.Enabled = False Then
            NEWRECORD()
        Else
            Dim TT As New FrmSalesInvoicesCashier
            TT.MdiParent = Me.MdiParent
            TT.Show()
            CmbItemNo.Focus()
        End If
    End Sub

    Public Sub ShowBarcode()
        Dim TT As New FrmShowItemBarCode
        TT.MdiParent = Me.MdiParent
        TT.Show()
    End Sub

    ''' <summary>
    ''' T "S" stores the summary and saves settings; "D" shows the stored values in the status
    ''' strip; any other T does nothing. Val turns non-numeric text into 0.
    ''' </summary>
    Public Sub SaveShowInvoiceOldData(ByVal T As String, ByVal InOld As String,
                                      ByVal NetOld As String, ByVal PayOld As String, ByVal ReOld As String, ByVal QtyOld As String)
        If T = "S" Then
            My.Settings.InOld = InOld
            My.Settings.NetOld = Val(NetOld)
            My.Settings.PayOld = Val(PayOld)
            My.Settings.RemOld = Val(ReOld)
            My.Settings.QtyOld = Val(QtyOld)
            My.Settings.Save()
        ElseIf T = "D" Then
            TsInOld.Text = My.Settings.InOld
            TsNetOld.Text = Val(My.Settings.NetOld)
            TsPayOld.Text = Val(My.Settings.PayOld)
            TsRemOld.Text = Val(My.Settings.RemOld)
            TSQtyOld.Text = Val(My.Settings.QtyOld)
        End If

    End Sub

End Class
