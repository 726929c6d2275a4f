' Fills the sales invoice header from the chosen customer and salesman, recomputes each item
' line's tax and net while it is typed, and moves focus through the entry fields on Enter. Picking
' a customer loads balance, discount value and branches. Leaving the customer field loads price
' type, salesman and ProTax, but only while BtnSave is enabled. Leaving the salesman field decides
' whether the warehouse combo can be edited. Six item text boxes share one TextChanged handler
' that writes TxtTaxItem and TxtNetItems and then relocks the net field. Ctrl+F toggles the
' optional batch, bonus, tax-percent and salesman-price fields.
Imports System.Data.SqlClient

Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A typed name that matches no list entry leaves SelectedValue as Nothing, which is how an
    ''' unknown customer is detected here.
    ''' </summary>
    Private Sub CmbNameCustomers_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.Leave
        If CmbNameCustomers.Text.Trim <> "" Then
            ' With invoice type index 1 an unknown name is refused: the message is shown, the text
            ' cleared and focus returned, and the block below then resets the defaults.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbNameCustomers.SelectedValue Is Nothing Then
                    MessageBox.Show(Clsmain.GetMsg("CustomerNoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbNameCustomers.Text = ""
                    CmbNameCustomers.Focus()
                End If
            End If
            ' Any name without a matching entry resets the balance, takes price type index 0 and
            ' sets ProTax to "1"; only a real selection loads the customer's stored settings.
            If CmbNameCustomers.SelectedValue Is Nothing Then
                LblCustomerBalance.Text = 0
                CmbPrice.SelectedIndex = 0
                ProTax = "1"
            Else
                GetDisCustomer()
            End If
        Else
            ' An empty name gets the same price and ProTax defaults, but the balance label keeps
            ' whatever it showed.
            ProTax = "1"
            CmbPrice.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Runs only while BtnSave is enabled. It reads one ProviderCustomers row for the current
    ''' branch with FrmValueCust = 0, and any exception, such as a stored price type outside
    ''' CmbPrice's range, is swallowed after the fields already set stay set.
    ''' </summary>
    Private Sub GetDisCustomer()
        Try
            If BtnSave.Enabled = True Then

                Dim sqlcon As SqlConnection
                sqlcon = New SqlConnection()
                ' The Finally closes the connection even when the query or reader throws, before
                ' the outer empty Catch hides the error.
                Try
                sqlcon.ConnectionString = SqlConstring
                If sqlcon.State = ConnectionState.Closed Then
                    sqlcon.Open()
                End If
                Dim sqlcmd As SqlCommand
                Dim dr As SqlDataReader
                sqlcmd = New SqlCommand()
                sqlcmd.Connection = sqlcon



                sqlcmd.CommandText = "Select DiscountPriceType,DiscountPriceValue,SalemanID,Taxable from ProviderCustomers where BranchID=@BranchID and FrmValueCust=0 and ProviderCustomerID=@CustomerID"
                sqlcmd.Parameters.AddWithValue("@BranchID", BranchID)
                sqlcmd.Parameters.AddWithValue("@CustomerID", CmbNameCustomers.SelectedValue)
                dr = sqlcmd.ExecuteReader()
                If dr.Read() Then
                    ' DiscountPriceType is used directly as a list index, so the stored number
                    ' must match CmbPrice's item order.
                    CmbPrice.SelectedIndex = CInt(dr("DiscountPriceType").ToString)
                    ' Val turns an empty or null salesman id into 0, so a customer without a
                    ' salesman selects value 0 and does not fail the CInt conversion.
                    CmbNameSalesman.SelectedValue = CInt(Val(dr("SalemanID").ToString))

                    ' Taxable is read as text and parsed by CBool, giving ProTax "1" when it holds
                    ' a true value and "0" otherwise.
                    If CBool(dr("Taxable").ToString) Then
                        ProTax = "1"
                    Else
                        ProTax = "0"
                    End If
                End If

                ' When no row was found or the row's salesman is 0, the POS default salesman is
                ' used instead, unless SalesmanPosID is itself "0".
                If CmbNameSalesman.SelectedValue = 0 Then
                    If SalesmanPosID <> "0" Then
                        CmbNameSalesman.SelectedValue = SalesmanPosID
                    End If
                End If
                ' The reader is closed only on this success path; on failure the connection close
                ' in the Finally ends it.
                sqlcmd.Dispose()
                dr.Close()
                Finally
                    sqlcon.Close()
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each new customer selection looks up the customer's AccID, reads its balance for the current
    ''' branch and FinancialID, and shows it through GetDis. It then loads the stored discount value
    ''' into TxtPerCu and refills the branch list. Any failure is swallowed, so the steps after it
    ''' are skipped silently.
    ''' </summary>
    Private Sub CmbNameCustomers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.SelectedIndexChanged
        Try
            If CmbNameCustomers.SelectedValue Is Nothing Then
                LblCustomerBalance.Text = 0
                TxtPerCu.Text = 0
            Else
                Dim CustomerAccID As String = Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue)

                ' Val makes a missing balance row 0 before formatting.
                LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", CustomerAccID, "BranchID", BranchID, "FinancialID", FinancialID)))

                TxtPerCu.Text = Val(Clsmain.GetEnter8("ProviderCustomers", "DiscountPriceValue", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue, "FrmValueCust", 0))

                FillCustomerBranch(CmbNameCustomers.SelectedValue)

                ' The balance check runs only while BtnSave is enabled.
                If BtnSave.Enabled = True Then
                    MaxBalanceCustomers()
                End If

                ' The label colour depends only on what GetBalanceAcc returns for this account and
                ' PermissionStringAcc.
                If Clsmain.GetBalanceAcc(CustomerAccID, PermissionStringAcc) Then
                    LblCustomerBalance.ForeColor = Color.White
                Else
                    LblCustomerBalance.ForeColor = Color.Navy
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds the query by joining the ids into the text, so CustID must be a plain number. For
    ''' example, BranchID 3 and CustID "15" give "... where  BranchID=3 and CustomerID=15". Setting
    ''' SelectedValue to 0 afterwards leaves no branch preselected.
    ''' </summary>
    Public Sub FillCustomerBranch(ByVal CustID As String)
        Dim St As String
        Dim ds As New DataSet
        St = "SELECT ID,PCName,PCName FROM CustomersBranch where  BranchID=" & BranchID & " and CustomerID=" & CustID & ""
        Clsmain.filldataset(CmbBranchCustomer, ds, St, "2")
        CmbBranchCustomer.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Runs only when a salesman is chosen. When GetSalesmanHisGoods returns 0, the warehouse stays
    ''' selectable, or is locked to WarehousePosID when that is not "0". Any other result locks the
    ''' combo and shows the SalesmanWareN message with value 0.
    ''' </summary>
    Private Sub CmbNameSalesman_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.Leave
        Try
            If CmbNameSalesman.SelectedValue <> "0" Then
                If Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then
                    CmbWarehoseName.Enabled = True
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                Else
                    CmbWarehoseName.Enabled = False
                    ' The style is switched to Simple before Text is set because a DropDownList
                    ' combo accepts only text that matches one of its items.
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                    CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                    CmbWarehoseName.SelectedValue = 0
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Acts only when the text contains '%', so a plain amount is left as it is. The parts are
    ''' compared as strings with "0", and the first part that compares greater than "0" is used as
    ''' the percent. For example, qty 4, price 25 and "10%" give 4 * 25 * 10 * 0.01 = 10, and "%10"
    ''' falls through to b(1) with the same result. Writing TxtDiscountItems fires the shared
    ''' TextChanged recompute.
    ''' </summary>
    Public Function ShowAmountPercent(ByVal s As String)
        Dim i As String = s.ToString
        Dim c() As Char = {"%"}
        Dim b() As String = i.Split(c)
        Dim Nb As Integer = b.Length - 1
        If Nb > 0 Then 'Indicate that you have 2 words 
            If b(0) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * b(0) * 0.01, 3)
            ElseIf b(1) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * b(1) * 0.01, 3)
            Else
                TxtDiscountItems.Text = 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Enter goes to the net field when it is editable; otherwise it goes straight to the add
    ''' button.
    ''' </summary>
    Private Sub TxtTaxPerItem_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtTaxPerItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtNetItems.ReadOnly = False Then
                    TxtNetItems.Focus()
                Else
                    BtnAddItem.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' A bonus quantity above 0 locks the net field whatever the permissions. Without a bonus,
    ''' permission 608 unlocks it.
    ''' </summary>
    Sub TotalNetPer()
        If Val(TxtBounsQty.Text) > 0 Then
            TxtNetItems.ReadOnly = True
        ElseIf ClsPer.HasPermission(PermissionString, 608) = True Then
            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' Shared by six text boxes, including TxtTaxItem, which this handler writes itself. Assigning
    ''' it raises the handler again, and the second pass recomputes the same values from the same
    ''' inputs. Errors are swallowed, so a failure leaves the earlier results in place.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrice.TextChanged, TxtQty.TextChanged, TxtDiscountItems.TextChanged, TxtTaxPerItem.TextChanged, TxtBounsQty.TextChanged, TxtTaxItem.TextChanged
        Try
            ' A tax percent above 100 is reset to "0" and focused. That assignment re-enters this
            ' handler, which then recomputes with 0 percent.
            If Val(TxtTaxPerItem.Text) > 100 Then
                TxtTaxPerItem.Text = "0"
                TxtTaxPerItem.Focus()
            End If

            ' Only when BounsTax is not "False" does the bonus quantity enter the tax base.
            ' Example: price 10, qty 5, bonus 2, discount 5, tax 15%. Without bonus: (50 - 5) *
            ' 0.15 = 6.75. With bonus: (70 - 5) * 0.15 = 9.75. The net never charges for the bonus
            ' units.
            ' A discount typed as "10%" comes off as 10 percent of price * qty.
            If BounsTax = "False" Then
                TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Clsmain.ItemDiscountValue(TxtDiscountItems.Text, Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text) * 0.01, 3)
            Else
                TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * (Val(TxtQty.Text) + Val(TxtBounsQty.Text))) - Clsmain.ItemDiscountValue(TxtDiscountItems.Text, Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text) * 0.01, 3)
            End If

            ' The net is price * qty minus the discount plus the tax. A discount with '%' is taken
            ' as a percent of price * qty and any other discount as a plain amount. For example,
            ' price 10, qty 5, "10%" and tax 4.5 give 50 - 5 + 4.5 = 49.5.
            Dim i As String = TxtDiscountItems.Text
            Dim c() As Char = {"%"}
            Dim b() As String = i.ToString.Split(c)
            Dim Nb As Integer = b.Length - 1
            If Nb > 0 Then 'Indicate that you have 2 words 
                ' This is a string comparison: an empty first part, as in "%10", sorts below "0",
                ' so the percent is taken from b(1).
                If Not (b(0) < "0") Then
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - (Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(b(0)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                Else
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - (Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(b(1)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                End If
            Else
                ' Without '%', Val reads the discount as an amount, so "5" takes 5 off and
                ' non-numeric text takes off 0.
                TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - (Val(TxtDiscountItems.Text)) + (Val(TxtTaxItem.Text)), 3)
            End If

            ' The lock is re-evaluated after every recompute, so typing a bonus quantity makes the
            ' net field read-only at once.
            TotalNetPer()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        ' Enter skips the date and goes to the invoice type while the date picker is disabled.
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbTypeInvoice.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' F5 opens the salesman search with Frm 26 and applies the result unless it returned "0". On
    ''' Enter with no salesman, focus goes to the cost center when that is enabled, otherwise to the
    ''' car; with a salesman it goes to the salesman number.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F5
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = 26
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = FrmSearch.NOR
                End If
            Case Keys.Enter
                If CmbNameSalesman.SelectedValue = 0 Then
                    If CmbCostCenter.Enabled = True Then
                        CmbCostCenter.Focus()
                    Else
                        CmbCarName.Focus()
                    End If
                Else
                    TxtSalesmanNo.Focus()
                End If
        End Select
    End Sub
    Private Sub CmbBatchNo_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' KeyData rather than KeyCode is matched so that Ctrl+F is told apart from a plain F.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyData
            Case Keys.Enter
                ' A batch list with a single item is hidden and skipped, and entry goes straight
                ' to the quantity.
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
            ' Ctrl+F toggles the batch field by hand and focuses it when it is shown.
            Case Keys.Control + Keys.F
                If LblBatchNo.Visible = True Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
        End Select
    End Sub
    Private Sub BtnAddItem_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameSalesman.Focus()
        End Select
    End Sub
    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub
    Private Sub CmbPayments_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbPayments.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameCustomers.Focus()
        End Select
    End Sub
    Private Sub BtnSave_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles BtnSave.KeyUp

    End Sub

    ''' <summary>
    ''' F5 opens the customer search filtered by the current invoice type index. An empty
    ''' CustSearchNo means nothing was picked and focus stays on the combo; otherwise both value and
    ''' text are copied so the selection events run.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbBranchCustomer.Focus()
            Case Keys.F5
                Dim FrmSearch As New FrmSearchCustomerAll
                FrmSearch.GETTypeNO(CmbTypeInvoice.SelectedIndex)
                FrmSearch.ShowDialog()
                If FrmSearch.CustSearchNo.Trim = "" Then
                    CmbNameCustomers.Focus()
                Else
                    CmbNameCustomers.SelectedValue = FrmSearch.CustSearchNo
                    CmbNameCustomers.Text = FrmSearch.CustSearchName
                End If
        End Select
    End Sub
    Private Sub CmbTypeInvoice_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        ' Invoice type index 0 goes on to the payments combo; any other type goes on to the
        ' customer.
        If CmbTypeInvoice.SelectedIndex = 0 Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbPayments.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbNameCustomers.Focus()
            End Select
        End If
    End Sub
    Private Sub CmbPrice_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A disabled salesman combo is skipped in favour of the salesman number.
                If CmbNameSalesman.Enabled = True Then
                    CmbNameSalesman.Focus()
                Else
                    TxtSalesmanNo.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtDiscountItems_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtDiscountItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTaxItem.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter visits the tax percent only when it is both visible and enabled, then the net field if
    ''' editable, then the add button.
    ''' </summary>
    Private Sub TxtTaxItem_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtTaxItem.KeyUp
        On Error Resume Next
        Select Case e.KeyData
            Case Keys.Enter
                If TxtTaxPerItem.Visible = True And TxtTaxPerItem.Enabled = True Then
                    TxtTaxPerItem.Focus()
                Else
                    If TxtNetItems.ReadOnly = False Then
                        TxtNetItems.Focus()
                    Else
                        BtnAddItem.Focus()
                    End If
                End If

            ' The tax percent field can be shown or hidden only while BtnSave is enabled.
            Case Keys.Control + Keys.F
                If BtnSave.Enabled = True Then
                    If TxtTaxPerItem.Visible = True Then
                        LblPerTax.Visible = False
                        TxtTaxPerItem.Visible = False
                    Else
                        LblPerTax.Visible = True
                        TxtTaxPerItem.Visible = True
                    End If
                End If
        End Select
    End Sub

    Private Sub TxtPrice_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyData
            Case Keys.Enter
                If TxtPriceSalsman.Visible = True Then
                    TxtPriceSalsman.Focus()
                Else
                    TxtDiscountItems.Focus()
                End If

            ' Showing the salesman price field needs BtnSave enabled and permission 345.
            Case Keys.Control + Keys.F
                If BtnSave.Enabled = True Then
                    If ClsPer.HasPermission(PermissionString, 345) = True Then
                        If TxtPriceSalsman.Visible = True Then
                            LblPriceSalesman.Visible = False
                            TxtPriceSalsman.Visible = False
                        Else
                            LblPriceSalesman.Visible = True
                            TxtPriceSalsman.Visible = True
                        End If
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter stays on an empty item name. F5 refreshes the item lists from the current number and
    ''' name text.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If
            Case Keys.F5
                If CmbItemName.Text.Trim <> "" Then
                    ItemFillCombo(CmbItemNo.Text, CmbItemName.Text)
                End If
        End Select
    End Sub
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' When GetUnitBarcode returns 1 for the text, focus moves to the unit without the
                ' empty-text check below.
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If
            Case Keys.F5
                If CmbItemNo.Text.Trim <> "" Then
                    ItemFillCombo(CmbItemNo.Text, CmbItemName.Text)
                End If
        End Select
    End Sub
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyData
            Case Keys.Enter
                ' Val gives 0 for empty or non-numeric text, so such a quantity keeps focus just
                ' as a zero or negative one does.
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()
                End If
            ' Ctrl+F toggles the bonus quantity and focuses it when it is shown.
            Case Keys.Control + Keys.F
                If TxtBounsQty.Visible = True Then
                    LblQtyBouns.Visible = False
                    TxtBounsQty.Visible = False
                Else
                    LblQtyBouns.Visible = True
                    TxtBounsQty.Visible = True
                    TxtBounsQty.Focus()
                End If
        End Select
    End Sub
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A warehouse locked by the salesman rules is skipped on the way to the quantity.
                If CmbWarehoseName.Enabled = False Then
                    TxtQty.Focus()
                Else
                    CmbWarehoseName.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The discount fields accept digits (48 to 57), the dot (46) and backspace (8). Every other
    ''' typed character is marked handled and dropped, although more than one dot still gets
    ''' through.
    ''' </summary>
    Private Sub TxtDiscountAmount_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtDiscountPer.KeyPress, TxtDiscountAmount.KeyPress
        Try
            If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                'Just Numbers
            Else
                If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
                    'Just Numbers Or Dot
                Else
                    e.Handled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtDiscountAmount_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtDiscountAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub
    Private Sub TxtDiscountPer_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtDiscountPer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Leaving the percent field recomputes the invoice discount from it.
    ''' </summary>
    Private Sub TxtDiscountPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountPer.Leave
        GetDiscountPer()
    End Sub

End Class
