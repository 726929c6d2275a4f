' Loads a previously issued sales invoice so a cashier can return items from it, and does the
' per-line and invoice-level discount, tax and net arithmetic on the return form.
' LoadDispayInvoicesReturn finds the sales invoice (FrmValue 9), checks the allowed return period
' through GETRETURNSALES and the replacement permission, fills the customer and salesman fields,
' sets ProTax, then hands over to ShoWItemsReturn. FillGridAdjuReturn fills the shared table TbD
' with the chosen detail lines, less any quantities already returned under FrmValue 10 for this
' invoice number, and binds it to DGVINVOICE. ReturnInvoice separately stops a second return of
' the same invoice. The remaining handlers recompute text-box totals as values change, spread the
' invoice discount over grid rows before SUMTotal, and move focus on Enter.
Imports System.Data.SqlClient

Partial Public Class FrmReturnSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

#Region "Return Sales"
    ''' <summary>
    ''' Returns "YES" while today is still before the invoice date plus the allowed number of days
    ''' read from SettingSystem, and "NO" after that. If no settings row matches (the return flag is
    ''' not 'True') or anything throws, the preset "YES" is returned unchanged.
    ''' </summary>
    Function GETRETURNSALES(ByVal DATEINVOICE As String)
        Dim Value As Object = Nothing
        Try
            Value = ("YES")
            Dim cmd As SqlCommand
            Dim Con As SqlConnection
            Con = New SqlConnection()
            Con.ConnectionString = SqlConstring
            If Con.State = ConnectionState.Closed Then Con.Open()
            cmd = New SqlCommand
            cmd.Connection = Con
            ' Pay-type index 0 reads afterDays gated by InvoiceReturn, and any other index reads
            ' WarningDaysCh gated by InvoiceReturnCh. Both are aliased to Da so that the check
            ' below reads a single column.
            If CmbTypePay.SelectedIndex = 0 Then
                cmd.CommandText = "SELECT afterDays as Da FROM SettingSystem where InvoiceReturn='True'"
            Else
                cmd.CommandText = "SELECT WarningDaysCh as Da FROM SettingSystem where InvoiceReturnCh='True'"
            End If

            Dim reader As SqlDataReader = cmd.ExecuteReader
            If reader.Read Then
                ' The comparison is strict. An invoice dated the 1st with 7 days gives a limit of
                ' the 8th, so the 7th yields YES and the 8th yields NO. A blank Da becomes 0
                ' through Val, which makes the limit the invoice date itself.
                If Date.Today < DateAdd("d", Val(reader("Da").ToString()), DATEINVOICE) Then
                    Value = ("YES")
                Else
                    Value = ("NO")
                End If
            End If
            cmd.Dispose()
            reader.Close()
            Con.Close()
        Catch ex As Exception
        End Try
        Return Value
    End Function
    ''' <summary>
    ''' Returns True unless a return invoice (FrmValue 10) in the same financial year and branch
    ''' already points at the typed invoice number. In that case it shows the existing return's
    ''' InvoiceID, clears the number field and TbD, and returns False. Result is set to True before
    ''' the query, so an exception also yields True.
    ''' </summary>
    Public Function ReturnInvoice() As Boolean
        Dim Result As Boolean = False
        Try
            Result = True
            Dim cmd As SqlCommand
            Dim Con As SqlConnection
            Con = New SqlConnection()
            Con.ConnectionString = SqlConstring
            cmd = New SqlCommand
            cmd.Connection = Con
            If Con.State = ConnectionState.Closed Then Con.Open()
            cmd.CommandText = ("Select InvoiceID from AllInvoices where ReturnInvoiceID=@ReturnInvoiceID And FinancialID=@FinancialID and FrmValue=10 and BranchID=@BranchID")
            cmd.Parameters.AddWithValue("@ReturnInvoiceID", TxtInvoiceSalesNo.Text)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim reader As SqlDataReader = cmd.ExecuteReader
            If reader.Read Then
                MessageBox.Show((Clsmain.GetMsg("ReturnSalesFoundN") & reader("InvoiceID").ToString), Clsmain.GetMsg("HeaderRepN"))
                Result = False
                TxtInvoiceSalesNo.Text = ""
                TxtInvoiceSalesNo.Focus()
                TbD.Clear()
            End If
            cmd.Dispose()
            reader.Close()
            Con.Close()
        Catch ex As Exception
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Looks up the typed sales invoice (FrmValue 9) and ends in one of three ways: not found,
    ''' found but past the return period, or found and loaded. The first two show a message and
    ''' clear the number, card and detail table. Each way finishes by recalculating through SUMTotal
    ''' and FillData.
    ''' </summary>
    Private Sub LoadDispayInvoicesReturn()
        Dim Con As SqlConnection = Nothing
        Try
            Dim cmd As SqlCommand
            Con = New SqlConnection()
            Con.ConnectionString = SqlConstring
            cmd = New SqlCommand
            cmd.Connection = Con
            If Con.State = ConnectionState.Closed Then Con.Open()
            cmd.CommandText = "Select * from ViewAllInvoice where InvoiceID=@InvoiceID And FinancialID=@FinancialID And BranchID=@BranchID and FrmValue=9"
            cmd.Parameters.AddWithValue("@InvoiceID", TxtInvoiceSalesNo.Text)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim reader As SqlDataReader = cmd.ExecuteReader
            If reader.Read Then
                If GETRETURNSALES(reader("DateGr").ToString) = "YES" Then
                    ' A nonzero ChangeAmount blocks the return unless permission 812 is held. Exit
                    ' Sub skips the shared tail below, so this branch repeats the cleanup, closing
                    ' and SUMTotal/FillData calls itself.
                    If Val(reader("ChangeAmount").ToString) > 0 Then
                        If Not ClsPer.HasPermission(PermissionString, 812) Then
                            MessageBox.Show(Clsmain.GetMsg("ReturnReplacementAgein"), Clsmain.GetMsg("HeaderRepN"))
                            TxtInvoiceSalesNo.Text = ""
                            TxtCardNo.Text = ""
                            TxtInvoiceSalesNo.Focus()
                            TbD.Clear()
                            cmd.Dispose()
                            reader.Close()
                            Con.Close()
                            SUMTotal()
                            FillData()
                            Exit Sub
                        End If
                    End If
                    TxtCustomerName.Text = reader("CustomerName").ToString
                    TxtCardNo.Text = reader("CardNoCustomer").ToString
                    ' SalesManCode goes through Val, so a blank becomes 0. PayType is converted
                    ' directly, so a blank or non-numeric value throws and ends in the Catch
                    ' block, which clears the form.
                    CmbNameSalesman.SelectedValue = CInt(Val(reader("SalesManCode").ToString))
                    CmbTypeInvoice.SelectedIndex = CInt(reader("PayType").ToString)
                    ' A nonzero PrCuID links the invoice to a ProviderCustomers record, and the
                    ' name column is chosen by UI language. Any other language leaves the text as
                    ' it was. ProTax comes from that customer's Taxable flag and later scales each
                    ' item's tax rate.
                    If reader("PrCuID").ToString <> 0 Then
                        If currentLanguage = "ar-Sa" Then
                            CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", reader("PrCuID").ToString)
                        ElseIf currentLanguage = "en-Us" Then
                            CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", reader("PrCuID").ToString)
                        End If
                        ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue))
                    Else
                        ' Without a linked customer, ProTax is "1", so item tax rates apply in
                        ' full, and the free-text customer name is shown with no selection.
                        ProTax = "1"
                        CmbNameCustomers.SelectedValue = 0
                        CmbNameCustomers.Text = (reader("CustomerName").ToString)
                    End If
                    ShoWItemsReturn()
                Else
                    MessageBox.Show(Clsmain.GetMsg("PeriodReturnN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtInvoiceSalesNo.Text = ""
                    TxtCardNo.Text = ""
                    TxtInvoiceSalesNo.Focus()
                    TbD.Clear()
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("ReturnInveNotFN") & TxtInvoiceSalesNo.Text, Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceSalesNo.Text = ""
                TxtCardNo.Text = ""
                TxtInvoiceSalesNo.Focus()
                TbD.Clear()
            End If
            cmd.Dispose()
            reader.Close()
            Con.Close()
            SUMTotal()
            FillData()
        Catch ex As Exception
            ' Any failure while loading closes the connection, shows the exception text and clears
            ' the lookup fields, so no half-filled invoice stays on screen.
            If Con IsNot Nothing Then Con.Close()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceSalesNo.Text = ""
            TxtCardNo.Text = ""
            TbD.Clear()
        End Try
    End Sub
    Private Sub FillGridAdjuReturn(ByVal ID As String)
        Dim FildName As String = ""
        If currentLanguage = "ar-Sa" Then
            FildName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            FildName = "ItemNameEng"
        End If

        ' This correlated subquery sums the quantities already returned (FrmValue 10 lines whose
        ' ReturnInvoiceID is the current invoice number) that match the outer line on every
        ' grouping key. isnull makes it 0 when nothing has been returned yet.
        Dim SumQty = "isnull((select  sum(Quantity) from  ViewAllInvoice_InvoiceDetails As Av where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID  and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and ProductItem=ViewAllInvoice_InvoiceDetails.ProductItem and SpeciaState=ViewAllInvoice_InvoiceDetails.SpeciaState and OfferItem=ViewAllInvoice_InvoiceDetails.OfferItem and BranchID=@BranchID and ReturnInvoiceID=@ReturnInvoiceID and FinancialID=@FinancialID and FrmValue=10),0)"
        Dim IdValues() As String = ID.Split(","c)
        Dim IdParams(IdValues.Length - 1) As String
        For n As Integer = 0 To IdValues.Length - 1
            IdParams(n) = "@ID" & n
        Next
        ' Price is the line total divided by quantity, and PerDis is the discount as a percent of
        ' the total. NULLIF turns a zero divisor into 0, so a line selling 2 units for 30 with a 3
        ' discount gives price 15 and PerDis 10. The display name appends " # batch" when a batch
        ' exists. The computed money columns start at 0 and are filled below.
        Ad = New SqlDataAdapter("Select 0 as ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & FildName & " else " & FildName & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Sum(Quantity)-" & SumQty & " as Quantity, 0 as QuantityBouns, min(QuantityFull) as QuantityFull, Round(ISNULL(Sum(TotalDetails)/NULLIF(Sum(Quantity),0),0),3) as Price,0 as TotalDetails,Round(ISNULL((Sum(DiscountDetails)*100)/NULLIF(Sum(TotalDetails),0),0),5) as PerDis,0 as DiscountDetails,0 as TaxDetails, 0 as NetDetails, min(CostPrice) as CostPrice,min(OtherPrice) as OtherPrice,OfferItem,ProductItem,'' as SerialNo,'' as ItemSpID,'' as NotesItem,Min(TaxPerItem) as TaxPerItem,Min(StatsTax) as StatsTax,SpecialNo as SNo,SpeciaQty as QuantityS,SpeciaPrice as PriceS,SpeciaState as St from ViewAllInvoice_InvoiceDetails where ID in (" & String.Join(",", IdParams) & ")  GROUP BY InvoiceCode, ItemID, UnitID ,WarehouseID,BatchNo," & FildName & ",SpecialNo,SpeciaQty,SpeciaPrice,SpeciaState,ProductItem,OfferItem Order By Min(ID)", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Ad.SelectCommand.Parameters.AddWithValue("@ReturnInvoiceID", TxtInvoiceSalesNo.Text)
        Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
        For n As Integer = 0 To IdValues.Length - 1
            Ad.SelectCommand.Parameters.AddWithValue(IdParams(n), IdValues(n).Trim())
        Next

        ' The builder is bound to Ad so that the adapter can generate insert, update and delete
        ' commands from its select statement.
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()

        Ad.Fill(TbD)
        For i As Integer = 0 To TbD.Rows.Count - 1

            ' Rows with remaining quantity are recomputed from the unit price. For example, 2 at
            ' 15 gives 30, 10 percent gives a discount of 3, a tax rate of 15 gives 4.05, and the
            ' net is 31.05. Other rows are only marked deleted, so the row count stays stable
            ' during the loop. AcceptChanges then removes them.
            If TbD.Rows(i)("Quantity") > 0 Then
                TbD.Rows(i)("TotalDetails") = Math.Round((Val(TbD.Rows(i)("Quantity")) * Val(TbD.Rows(i)("Price"))), 3)
                TbD.Rows(i)("DiscountDetails") = Math.Round((Val(TbD.Rows(i)("PerDis")) * (Val(TbD.Rows(i)("TotalDetails")) * 0.01)), 3)
                TbD.Rows(i)("TaxDetails") = Math.Round(((Val(TbD.Rows(i)("TotalDetails")) - Val(TbD.Rows(i)("DiscountDetails"))) * Val(TbD.Rows(i)("TaxPerItem"))) * Val(0.01), 3)
                TbD.Rows(i)("NetDetails") = Math.Round(((Val(TbD.Rows(i)("TotalDetails"))) - (Val(TbD.Rows(i)("DiscountDetails"))) + (Val(TbD.Rows(i)("TaxDetails")))), 3)
            Else
                TbD.Rows(i).BeginEdit()
                TbD.Rows(i).Delete()
            End If
        Next
        TbD.AcceptChanges()

        Me.DGVINVOICE.DataSource = TbD
        ' An empty table after filtering means every quantity on the chosen lines has already been
        ' returned, so the user is told and the invoice number is cleared.
        If ID <> 0 Then
            If TbD.Rows.Count = 0 Then
                MessageBox.Show(Clsmain.GetMsg("ReturnAllItemsDone"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceSalesNo.Text = ""
                TxtInvoiceSalesNo.Focus()
                TbD.Clear()
            End If
        End If
        FillData()
    End Sub
    ''' <summary>
    ''' Turns discount text containing "%" into an amount on quantity times price. For example,
    ''' "10%" with 3 at 20 gives 6. The part before "%" is used when it compares above "0" as a
    ''' string, otherwise the part after it. Text without "%" leaves the field untouched.
    ''' </summary>
    Public Function ShowAmountPercent(ByVal s As String)
        Dim ArrStr() As String = s.Split("%")
        If ArrStr.Length - 1 > 0 Then
            If ArrStr(0) > "0" Then
                TxtDiscountItems.Text = Math.Round(((Val(TxtQty.Text) * Val(TxtPrice.Text)) * ArrStr(0) * 0.01), 3)
            Else
                If ArrStr(1) > "0" Then
                    TxtDiscountItems.Text = Math.Round(((Val(TxtQty.Text) * Val(TxtPrice.Text)) * ArrStr(1) * 0.01), 3)
                Else
                    TxtDiscountItems.Text = 0
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Leaving quantity or price recomputes the line discount. With no invoice number it is 0.
    ''' Otherwise the percentage from GetPriceReturn for this item, unit and warehouse on sales
    ''' invoice type 9 is applied, so 10 percent on 3 at 20 gives 6.
    ''' </summary>
    Private Sub TxtQty_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.Leave, TxtPrice.Leave
        If TxtInvoiceSalesNo.Text = "" Then
            TxtDiscountItems.Text = 0
        Else
            TxtDiscountItems.Text = Math.Round(Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "9", "DR")) * (Val(TxtQty.Text) * Val(TxtPrice.Text) * 0.01), 3)
        End If
    End Sub
    ''' <summary>
    ''' Recomputes tax and net whenever any of the five fields changes. Tax is the rate percent of
    ''' the gross after ItemDiscountValue. The net subtracts either a percent discount (text with
    ''' "%") or a plain amount, then adds the tax. Any conversion error keeps the previous values.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged, TxtDiscountItems.TextChanged, TxtTaxItem.TextChanged, TxtTaxPerItem.TextChanged
        Try
            TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Clsmain.ItemDiscountValue(TxtDiscountItems.Text, Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text) * 0.01, 3)
            Dim ArrStr() As String = TxtDiscountItems.Text.Split("%")
            If ArrStr.Length - 1 > 0 Then
                If Not (ArrStr(0) < "0") Then
                    ' With "5%" on 2 at 50, the gross is 100, the discount taken is 5, and the net
                    ' is 95 plus the tax already computed.
                    TxtNetItems.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(ArrStr(0)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                Else
                    TxtNetItems.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(ArrStr(1)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                End If
            Else
                TxtNetItems.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val(TxtDiscountItems.Text)) + Val(TxtTaxItem.Text), 3)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter in the invoice discount moves straight to Save. The Leave event that follows is what
    ''' applies the discount through GetDiscountAmount.
    ''' </summary>
    Private Sub TxtDiscountAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' While saving is allowed, the invoice discount is capped at GetDisNo of the totals. It is
    ''' then shared across rows in proportion to each row total: a discount of 10 on a base of 200
    ''' gives a row of 50 a share of 2.5. Each row's tax and net are recomputed before SUMTotal. A
    ''' zero base gives every row 0 instead of dividing.
    ''' </summary>
    Private Sub GetDiscountAmount()
        Try
            Dim DisNo As String = "0"
            Dim DisPer As String = "0"
            If BtnSave.Enabled Then
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                End If
            End If
            For Each rows As DataGridViewRow In DGVINVOICE.Rows
                rows.Cells("DiscountDetails").Value = If(Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0, 0, Math.Round(((Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text))) * Val(rows.Cells("TotalDetails").Value)), 3))
                rows.Cells("TaxDetails").Value = Math.Round((((Val(rows.Cells("TotalDetails").Value)) - (Val(rows.Cells("DiscountDetails").Value))) * Val(rows.Cells("TaxPerItem").Value)) * 0.01, 3)
                rows.Cells("NetDetails").Value = Math.Round((Val(rows.Cells("TotalDetails").Value)) - (Val(rows.Cells("DiscountDetails").Value)) + (Val(rows.Cells("TaxDetails").Value)), 3)
            Next
            SUMTotal()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtDiscountAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountAmount.Leave
        GetDiscountAmount()
    End Sub
    ''' <summary>
    ''' Index 1 is the customer-account mode. It shows the customer list, locks the card and name
    ''' fields, and forces pay type 0, which also decides which settings column GETRETURNSALES
    ''' reads. Any other index is the cashier mode, which shows the fund list and preselects
    ''' CashierPosID when one is set and saving is enabled.
    ''' </summary>
    Private Sub CmbTypeInvoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        If CmbTypeInvoice.SelectedIndex = 1 Then
            CmbFund.Visible = False
            CmbNameCustomers.Visible = True
            If currentLanguage = "ar-Sa" Then
                LblType.Text = "العميل"
            ElseIf currentLanguage = "en-Us" Then
                LblType.Text = "Customer"
            End If
            TxtCardNo.Enabled = False
            TxtCustomerName.Enabled = False
            CmbTypePay.Enabled = False
            CmbTypePay.SelectedIndex = 0
        Else
            CmbTypePay.Enabled = True
            CmbFund.Visible = True
            CmbNameCustomers.Visible = False
            If currentLanguage = "ar-Sa" Then
                LblType.Text = "الصندوق"
            ElseIf currentLanguage = "en-Us" Then
                LblType.Text = "Cashier"
            End If
            TxtCardNo.Enabled = True
            TxtCustomerName.Enabled = True
            If BtnSave.Enabled Then
                If CashierPosID <> "0" Then
                    CmbFund.SelectedValue = CashierPosID
                Else
                    CmbFund.SelectedIndex = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ctrl opens the customer search, filtered by the current invoice type. An empty result
    ''' returns focus, and a chosen customer sets both the selected value and the displayed name.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.ControlKey
                Dim FrmM As New FrmSearchCustomerAll
                FrmM.GETTypeNO(CmbTypeInvoice.SelectedIndex)
                FrmM.ShowDialog()
                If FrmM.CustSearchNo.Trim = "" Then
                    CmbNameCustomers.Focus()
                Else
                    CmbNameCustomers.SelectedValue = FrmM.CustSearchNo
                    CmbNameCustomers.Text = FrmM.CustSearchName
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter goes to the date picker when it is editable, otherwise straight to the fund list.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If Not DTInvoice.Enabled Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbFund.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If
    End Sub
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub
    Private Sub BtnAddItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl searches by the typed name and copies back the item number, name, warehouse and batch.
    ''' The item tax rate is multiplied by ProTax, so an item tax of 15 stays 15 when ProTax is 1
    ''' and becomes 0 when ProTax is 0.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else

                    CmbUnitName.Focus()
                End If
            Case Keys.ControlKey
                If Not CmbItemName.Text.Trim = "" Then
                    Dim FrmM As New BasicData.FrmSearchItemsAll
                    FrmM.GETITEMSNO(CmbItemName.Text, "")
                    FrmM.ShowDialog()
                    If FrmM.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = FrmM.ItemSearchNo
                        CmbItemName.Text = FrmM.ItemSearchName
                        WareID = FrmM.WareSearchNo
                        TxtTaxPerItem.Text = Val(FrmM.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = FrmM.BacthSearchNo
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter skips the discount field when it is read-only and goes to the tax field.
    ''' </summary>
    Private Sub TxtPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Not TxtDiscountItems.ReadOnly Then
                    TxtDiscountItems.Focus()
                Else
                    TxtTaxItem.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtDiscountItems_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTaxItem.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter goes to the net field when it is editable, otherwise to the add button.
    ''' </summary>
    Private Sub TxtTax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Not TxtNetItems.ReadOnly Then
                    TxtNetItems.Focus()
                Else
                    BtnAddItem.Focus()
                End If
        End Select
    End Sub
#End Region

End Class
