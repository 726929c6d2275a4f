' A cashier sales-invoice form handles its keyboard shortcuts here, resets itself for a new
' invoice, rebuilds the footer totals from the invoice grid, and reads a customer's credit
' settings and oldest unpaid credit invoice. ProcessCmdKey maps keys to invoice actions defined
' elsewhere in the class. F3 loads the current grid row back into the entry controls and re-adds
' it through BtnAddItems after a quantity dialog. NEWRECORD clears fields through CLEARDATA, takes
' the next invoice number and re-enables entry through BtnEnableFalse. SUMTotal recomputes every
' footer total from the grid rows and then refreshes the customer display.
Imports System.Data.SqlClient
Imports Classes
Imports System.Math
Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overriding ProcessCmdKey lets the form see command keys before the focused child control, so
    ''' these shortcuts work whichever box has focus.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' PK alternates between 0 and 1 on every call, so the shortcuts below run only on every
        ' other call; the call after a handled one just resets PK to 0. Only Up and Down in the
        ' grid are consumed; any other key still reaches the focused control.
        If PK = 0 Then
            If keyData = Keys.Up Then
                If DGVINVOICE.Rows.Count > 0 Then
                    ' At the first row the target index is -1, so the guard below leaves the
                    ' selection where it is.
                    Dim InvoiceRow As Integer = DGVINVOICE.CurrentRow.Index - 1
                    If InvoiceRow >= 0 Then
                        DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, InvoiceRow)
                    End If
                End If
            End If
            If keyData = Keys.Down Then
                If DGVINVOICE.Rows.Count > 0 Then
                    Dim InvoiceRow As Integer = DGVINVOICE.CurrentRow.Index + 1
                    ' With 5 rows and the current index 4, the target 5 is not below 5, so the
                    ' last row stays selected.
                    If InvoiceRow < DGVINVOICE.Rows.Count Then
                        DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, InvoiceRow)
                    End If
                End If
            End If
            '///////////////////////////////////////////////////////
            '¬Ê”Ì· «·ÕŁŮ
            My.Settings.TimeIn = Now
            ' keyData carries modifier flags, so this matches only Ctrl+D with no Shift or Alt
            ' held.
            If keyData = (Keys.D Or Keys.Control) Then
                Call BtnGetDiscountUser()
            End If
            '»œ¡  ‘€Ì· «·«œŌ«  · ÕŁŮ Ś–« «·«ŞŪ«Ś „»«‘—Ś Õ”»  ≈Ū–« ś«–ś«›ś ś„” »Ū„ś  „„ ≈÷«›Ś «·÷ŪŖ ś«·…—
            If keyData = Keys.F12 Then
                Call OpenCashDrower()
            End If
            '#########################################################################
            '»—Ń ÷€ūÕ„Ķ «·ŌūŖś „Ś·Ū
            If keyData = Keys.F4 Then
                BTNPRINTLASTINVOICE()
            End If
            '#########################################################################
            'ŖŪœ «·›«ŌĪ— «·ŌūŖś „Ś·Ū
            If keyData = Keys.F1 Then
                NewInvoice()
            End If
            '#########################################################################
            '«·≈‘«—Ś≈·ū «·«Ō«Ś «·˛ūŖś „Ś·Ū
            If keyData = Keys.F2 Then
                ShowCustomer()
            End If
            '#########################################################################
            '»—Ń ÷€ūÕ « »ŪŪŖ «·Ō«ŌÕ˙ Õ«—“ ś„Ō«Ō˙ø ÷€ūÕ «« Ļ ś «·Ō«ŌÕ˙
            If keyData = Keys.F5 Then
                ' The shortcut follows the Save button's state, which BtnEnableFalse turns on and
                ' BTNENABLEDTRUE turns off.
                If BtnSave.Enabled = True Then
                    BTNSAVEANDUPDATERECORD()
                End If
            End If
            '#########################################################################
            'Õ–›ś·«“›«—ķ «·ŌūŖś „Ś·Ū
            If keyData = Keys.Delete Then
                If BtnDelete.Enabled = True Then
                    ' Unlike F8, Delete removes the row only while the item number box is empty,
                    ' so pressing Delete while typing an item number only edits that text.
                    ' DeleteROW receives the row index as a string.
                    If DGVINVOICE.Rows.Count > 0 And CmbItemNo.Text = "" Then
                        DeleteROW = DGVINVOICE.CurrentRow.Index.ToString
                        DeleteItems()
                    End If
                End If
            End If
            '#########################################################################
            'Õ–›ś·«“›«—ķ « »ŪŪŖ
            If keyData = Keys.F8 Then
                If BtnDelete.Enabled = True Then
                    If DGVINVOICE.Rows.Count > 0 Then
                        DeleteROW = DGVINVOICE.CurrentRow.Index.ToString
                        DeleteItems()
                    End If
                End If
            End If
            '#########################################################################
            '«·„—Ń÷
            If keyData = Keys.F9 Then
                If BtnReturnInvoice.Enabled = True Then
                    Call RetunInvoice()
                End If
            End If
            '#########################################################################
            '«·Őś«Ō
            If keyData = Keys.Escape Then
                If BtnExit.Enabled = True Then
                    Me.Close()
                End If
            End If
            '«·»«—ū˛
            If keyData = Keys.F11 Then
                Call ShowBarcode()
            End If
            If keyData = Keys.F3 Then
                If DGVINVOICE.Rows.Count > 0 Then
                    ' Only rows whose OfferItem and SNo cells are both "0" can be edited this way;
                    ' for other rows F3 does nothing.
                    If DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString = "0" And DGVINVOICE.CurrentRow.Cells("SNo").Value.ToString = "0" Then
                        DeleteROW = DGVINVOICE.CurrentRow.Index.ToString
                        TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                        CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                        ' The language picks Arabic or English name columns; any other value
                        ' leaves the name box and the unit and warehouse lists unfilled.
                        If currentLanguage = "ar-Sa" Then
                            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        ElseIf currentLanguage = "en-Us" Then
                            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        End If
                        ' The lists are filled first so these values can match an item; Val then
                        ' CInt turns "3" into 3 and a blank cell into 0.
                        CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                        CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                        ' The batch list depends on the chosen warehouse, so it is filled only
                        ' after the warehouse is selected.
                        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                        CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
                        TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                        ' Grid values are rounded to 3 decimals for editing, e.g. 12.34567 becomes
                        ' 12.346.
                        TxtPrice.Text = Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                        TxtTaxItem.Text = Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 3)
                        TxtTaxPerItem.Text = Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 3)
                        TxtDiscountItems.Text = Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 3)
                        '///////////////////////////////////////////////////
                        Dim AddQuantity As New FrmAddQuantity
                        AddQuantity.Ty = 0
                        AddQuantity.ShowDialog()
                        ' QtyNo is read after the dialog closes; only a value above zero replaces
                        ' the row's quantity, otherwise the loaded quantity is kept.
                        If Val(QtyNo) > 0 Then
                            TxtQty.Text = Val(QtyNo)
                        End If
                        BtnAddItems()
                        ' Resetting QtyNo stops a later F3 from reusing this quantity.
                        QtyNo = "0"
                        '///////////////////////////////////////////////////
                    End If
                End If
            End If
            If keyData = (Keys.L Or Keys.Control) Then
                Panel18.Location = New System.Drawing.Point(11, 13)
                Panel6.Location = New System.Drawing.Point(1342, 13)
            End If
            PK = 1
            ' Only Up and Down inside the grid return True, so the grid does not also move its
            ' selection and step two rows per press.
            Return DGVINVOICE.ContainsFocus AndAlso (keyData = Keys.Up OrElse keyData = Keys.Down)
        Else
            ' This branch returns no value, so the function yields False and the key passes on
            ' unhandled.
            PK = 0
        End If

    End Function
    ''' <summary>
    ''' Despite the name, this locks entry: Save and every TextBox and ComboBox at any depth are
    ''' disabled and the batch controls hidden.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnSave.Enabled = False
        Call EnableFalseTextBox(Me)
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub
    ''' <summary>
    ''' Everything is enabled first and then narrowed; reversing the order would let the recursive
    ''' enable undo the permission and salesman locks.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        Call EnableTrueTextBox(Me)
        CmbTypeInvoice.Enabled = ClsPer.HasPermission(PermissionString, 497)
        BtnCashier.Enabled = ClsPer.HasPermission(PermissionString, 590)
        ' When SalesmanPosID is not "0", the salesman and user boxes are set to the fixed values
        ' and locked.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbUserName.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
            CmbUserName.SelectedValue = UserLoginID
        End If

        If CashierPosID <> "0" Then
            CmbFund.SelectedValue = CashierPosID
            CmbFund.Enabled = False
        End If
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        Call PriceType()
    End Sub
    ''' <summary>
    ''' Children are handled before the control itself, so nested text and combo boxes are reached
    ''' while containers such as panels stay enabled.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = False
            End If
        Next
    End Sub
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = True
            End If
        Next
    End Sub
    Private Sub NEWRECORD()
        Try
            ' Fields are cleared before the invoice number is fetched and entry re-enabled, so the
            ' new number is not wiped.
            CLEARDATA()
            ClearText()
            TxtID.Text = ""
            FillGridAdju()
            ' The next invoice number is scoped to the current branch and financial period.
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 9, "BranchID", BranchID, "FinancialID", FinancialID)
            Call BtnEnableFalse()
            CmbItemNo.Focus()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            CmbTypeInvoice.SelectedIndex = 0
            CmbNameCustomers.SelectedValue = 0

            Call PostGaid(UserLoginID)
            '---------------------------------------
            SHOWPHOTOCOMPANY()
            PictureBox1.Visible = False
            DeletePermission()
            My.Settings.TimeIn = Now
            ProTax = "1"
            ' OfferItems receives the count of FrmValue 21 records in this branch and period whose
            ' DateGr to DateEnd range covers today; both sides are compared as yyyy/MM/dd strings.
            OfferItems = Clsmain.MaxAccount("Select count(*) from " &
                                          "AllInvoices where BranchID=" & BranchID & " and " &
                                          "FinancialID=" & FinancialID & " and FrmValue=21 and DateEnd>='" &
                                          Format(Now, "yyyy/MM/dd") & "' and DateGr<='" &
                                          Format(Now, "yyyy/MM/dd") & "'")
        Catch ex As Exception
            ' An exception stops the reset part-way, and the form keeps whatever steps already
            ' ran.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    Private Sub CLEARDATA()
        ' Only direct children of the form are blanked, so the fields below are also reset
        ' explicitly, the numeric ones to "0" so later Val sums start from zero.
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
        NewCardNo = ""
        NewCusName = ""
        NewAddreCu = ""
        NewMobieCu = ""
        DeriveNo = "0"
        TaxNoCu = ""
        WaybillNo = ""
        TxtCardNo.Text = ""
        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtDiscountPer.Text = "0"
        TxtNet.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtQtyTotal.Text = "0"
        TxtTaxItem.Text = "0"
        TxtTaxPerItem.Text = "0"
    End Sub
    Private Sub SUMTotal()
        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtNet.Text = "0"
        TxtQtyTotal.Text = "0"
        ' The running sums live in the text boxes and are reread with Val on each row; rows of 2 ×
        ' 5 and 1 × 3 give a total of 13.
        For Each rw As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = Val(rw.Cells("Quantity").Value) * Val(rw.Cells("Price").Value) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(rw.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(rw.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(rw.Cells("NetDetails").Value) + Val(TxtNet.Text)
            TxtQtyTotal.Text = Val(rw.Cells("Quantity").Value) + Val(TxtQtyTotal.Text)
        Next
        ' The picture is switched only when objDis(2) is zero; otherwise its visibility is left as
        ' it was.
        If Val(objDis(2)) = 0 Then
            If Val(TxtTotals.Text) >= Val(objDis(1)) Then
                PictureBox1.Visible = True
            Else
                PictureBox1.Visible = False
            End If
        End If
        ' A zero total skips the division; otherwise a discount of 1.3 on 13 gives 10 percent.
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            TxtDiscountPer.Text = Round(((Val(TxtDiscountAmount.Text) * 100) / Val(TxtTotals.Text)), 2)
        End If
        TxtQtyTotal.Text = Clsmain.GetDis(Round(Val(TxtQtyTotal.Text), 2))
        TxtTotals.Text = Clsmain.GetDis(Round(Val(TxtTotals.Text), 2))
        ' The discount amount is rounded but, unlike the other totals, not passed through GetDis.
        TxtDiscountAmount.Text = Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Round(Val(TxtNet.Text), 2))
        ' The customer display is updated only after every total has its final rounded value.
        Call Display4Customer()
    End Sub
    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' The selected customer's AccID is looked up first, then its period and maximum balance are
    ''' read; no matching account shows "0" for both, and an error blanks them.
    ''' </summary>
    Function MaxBalanceCustomers()
        Try
            Using cnn As New SqlConnection
            cnn.ConnectionString = SQLCONSTRING
            Dim cmd As New SqlCommand
            cmd.Connection = cnn
            cnn.Open()
            cmd.CommandText = "SELECT AccPeriod,MaxBalance FROM TreeAccount WHERE  AccID= @AccID "
            ' Val makes a missing or non-numeric AccID into "0" before it is used as the
            ' parameter.
            cmd.Parameters.AddWithValue("@AccID", CStr(Val(Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue))))
            Dim Reader As SqlDataReader = cmd.ExecuteReader
            If Reader.Read Then
                TsPeriodCustomer.Text = Val(Reader.Item("AccPeriod").ToString)
                TsMaxCreditCustomers.Text = Round(Val(Reader.Item("MaxBalance").ToString), 2)
            Else
                TsPeriodCustomer.Text = "0"
                TsMaxCreditCustomers.Text = "0"
            End If
            Reader.Close()
            cnn.Close()
            End Using
        Catch ex As Exception
            TsPeriodCustomer.Text = ""
            TsMaxCreditCustomers.Text = ""
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function
    Function GETPERCENTINVOICEUSER()
        ' Index 0 uses the cash discount limit and index 1 the credit one; any other selection
        ' returns Nothing.
        If CmbTypeInvoice.SelectedIndex = 0 Then
            Return Clsmain.DiscountUser(UserLoginID, "DiscountCash", 0)
        ElseIf CmbTypeInvoice.SelectedIndex = 1 Then
            Return Clsmain.DiscountUser(UserLoginID, "DiscountCredit", 1)
        End If
    End Function
    Private Sub CmbNameCustomers_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Releasing Ctrl opens the customer search; On Error Resume Next means any failure
            ' here is skipped silently.
            Case Keys.ControlKey
                '»ÕÀ ›Ū «·Ū«ŌĪś  
                Dim SearchCustometrs As New FrmSearchCustomerAll
                SearchCustometrs.GETTypeNO(CmbTypeInvoice.SelectedIndex)
                SearchCustometrs.ShowDialog()
                ' A blank result means no customer was picked, so the current selection is kept
                ' and focus returns to the box.
                If SearchCustometrs.CustSearchNo.Trim = "" Then
                    Me.CmbNameCustomers.Focus()
                    Exit Sub
                End If
                Me.CmbNameCustomers.SelectedValue = SearchCustometrs.CustSearchNo
                Me.CmbNameCustomers.Text = SearchCustometrs.CustSearchName
        End Select
    End Sub
    '------------
    Public Function GetMinDateCustomers() As String
        Try
            ' The subquery sums voucher amounts of FrmValueVoucher 2 tied to each invoice in the
            ' same branch and period; isnull makes it 0 when none exist.
            Dim StrPayProvideCustomers As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID),0)"
            GetMinDateCustomers = "0"
            ' Only credit invoices, index 1, are queried; every other type returns "0".
            If Me.CmbTypeInvoice.SelectedIndex = 1 Then
                Using cnn As New SqlConnection
                cnn.ConnectionString = SQLCONSTRING
                Dim cmd As New SqlCommand
                cmd.Connection = cnn
                cnn.Open()
                cmd.CommandText = "Select Min(DateGr) As Date" & _
                                                        " from ViewDueDate" & _
                                                        " where BranchID = " & BranchID & _
                                                        " and FinancialID=" & FinancialID & _
                                                        " And Round((NetTotal-" & StrPayProvideCustomers & "),2)>0" & _
                                                        " and PrCuID=@PrCuID"
                cmd.Parameters.AddWithValue("@PrCuID", "" & Me.CmbNameCustomers.SelectedValue)
                Dim Reader As SqlDataReader = cmd.ExecuteReader
                If Reader.Read Then
                    GetMinDateCustomers = Reader.Item("Date").ToString
                End If
                ' With no unpaid invoices Min returns NULL, read as an empty string, which is
                ' turned into "0".
                If Not IsDate(GetMinDateCustomers) Then
                    GetMinDateCustomers = "0"
                End If
                Reader.Close()
                cnn.Close()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            ' On an error the result is Nothing rather than "0".
            GetMinDateCustomers = Nothing
        End Try
    End Function
End Class
