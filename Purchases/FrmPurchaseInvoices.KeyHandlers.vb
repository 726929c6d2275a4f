' Keyboard navigation, line-item arithmetic and invoice-level discounting for the purchase invoice
' form. Enter moves focus along a fixed entry order. Control either shows and hides optional
' fields (batch, bonus quantity, TxtPriceCurr) or opens search dialogs. Choosing a provider sets
' the shared ProTax multiplier, the balance label and the provider discount percent TxtPerCu; item
' searches then scale the tax rate by ProTax. Line inputs recompute TxtTaxItem and TxtNetItems.
' GetDiscountPer and GetDiscountAmount spread one discount over the grid rows and finish with
' SUMTotal. Several handlers check BtnSave.Enabled to decide whether to validate or which path to
' take.
Imports Accounting
Imports BasicData
Imports Classes
Imports PointOfSales
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmPurchaseInvoices
    Inherits Form

    ''' <summary>
    ''' For invoice type index 1, a typed name that matches no list entry is rejected and cleared.
    ''' ProTax ends up "1" when the box is empty or unmatched. Otherwise it holds the numeric result
    ''' of the Taxable lookup for this provider and branch. Example: a lookup of 0 makes ProTax "0",
    ''' so a later item tax of 15 becomes 15 × 0 = 0.
    ''' </summary>
    Private Sub CmbNameProvider_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameProvider.Leave
        If CmbNameProvider.Text.Trim <> "" Then

            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbNameProvider.SelectedValue Is Nothing Then

                    MessageBox.Show(Clsmain.GetMsg("ProviderFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbNameProvider.Text = ""
                    CmbNameProvider.Focus()
                End If

            End If

            If CmbNameProvider.SelectedValue Is Nothing Then
                LblProviderBalance.Text = 0
                ProTax = "1"
            Else
                ' Val turns the lookup result into a number, which is then stored as text in
                ' ProTax.
                ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameProvider.SelectedValue))
            End If
        Else
            ProTax = "1"
        End If

    End Sub
    ''' <summary>
    ''' Reruns the provider refresh so the balance and discount percent are reloaded after the
    ''' invoice type changes, then calls GetDateTypeIn.
    ''' </summary>
    Private Sub CmbTypeInvoice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        CmbNameProvider_SelectedIndexChanged(sender, e)
        GetDateTypeIn()
    End Sub
    ''' <summary>
    ''' Manual editing of the net amount is allowed only when there is no bonus quantity and the
    ''' user holds permission 608. Any bonus quantity above zero locks the field whatever the
    ''' permission.
    ''' </summary>
    Sub TotalNetPer()

        If Val(TxtBounsQty.Text) > 0 Then
            TxtNetItems.ReadOnly = True
            Return
        End If

        If ClsPer.HasPermission(PermissionString, 608) Then
            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If

    End Sub

    ''' <summary>
    ''' One handler serves every line input: it recomputes tax first, then net, because the net
    ''' formula reads TxtTaxItem. The tax uses Clsmain.ItemDiscountValue for the discount, while the
    ''' net parses the discount text itself.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged, TxtBounsQty.TextChanged, TxtDiscountItems.TextChanged, TxtTaxPerItem.TextChanged, TxtTaxItem.TextChanged
        Try
            ' A rate above 100 is reset to 0. Because TxtTaxPerItem is in this handler's list,
            ' setting its Text raises this handler again with the new value.
            If Val(TxtTaxPerItem.Text) > 100 Then
                TxtTaxPerItem.Text = "0"
                TxtTaxPerItem.Focus()
            End If


            ' Checked is compared with the string "False" through implicit conversion. When bonus
            ' applies, the taxable base also counts the bonus quantity at the same price and is
            ' rounded to 2 places instead of 3. The discount is still taken on price × quantity
            ' without the bonus.
            If ChkBons.Checked = "False" Then
                TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text) - Clsmain.ItemDiscountValue(TxtDiscountItems.Text, Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text) * 0.01), 3)
            Else
                TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * (Val(TxtQty.Text) + Val(TxtBounsQty.Text)) - Clsmain.ItemDiscountValue(TxtDiscountItems.Text, Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text) * 0.01), 2)

            End If

            Dim Tdis As String = TxtDiscountItems.Text

            ' Splitting on "%" gives two parts for a percentage such as "10%" and one part for a
            ' flat amount such as "3".
            Dim strValue As String() = Tdis.ToString.Split("%")

            If strValue.Length - 1 > 0 Then

                ' This is a string comparison. "10%" gives "10", which passes, so net = 10 × 5 −
                ' 10 × 5 × 10 × 0.01 + tax = 45 + tax for price 10 and quantity 5. For "%10" the
                ' first part is "", which sorts below "0", so the number after the sign is used
                ' instead.
                If strValue(0) >= "0" Then
                    TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(strValue(0)) * 0.01) + Val(TxtTaxItem.Text), 3)
                Else
                    TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(strValue(1)) * 0.01) + Val(TxtTaxItem.Text), 3)
                End If
            Else

                ' A flat discount is subtracted as an amount. Price 10, quantity 5 and discount
                ' "3" give 50 − 3 + tax = 47 + tax.
                TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val(TxtDiscountItems.Text) + Val(TxtTaxItem.Text), 3)

            End If

            ' The lock on the net field is reapplied after each recalculation, because the bonus
            ' quantity may have just changed.
            TotalNetPer()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Focus goes to the date picker only when it is enabled; otherwise it skips straight to the
    ''' invoice type.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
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
    ''' Enter checks the batch list: exactly one entry hides the batch picker and jumps to quantity,
    ''' and any other count shows it for a choice. Control toggles the batch picker's visibility.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp

        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter

                If CmbBatchNo.Items.Count = 1 Then

                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()

                Else

                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()

                End If

            Case Keys.ControlKey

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

    Private Sub CmbBatchNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp

        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter

                TxtQty.Focus()

        End Select

    End Sub

    ''' <summary>
    ''' Reloads batches for the current item number, branch and selected warehouse into CmbBatchNo.
    ''' CmbWarehoseName_KeyUp later reads the item count of that list.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted

        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)

    End Sub

    Private Sub BtnAddItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter

                DtProvdDate.Focus()

        End Select

    End Sub

    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter

                TxtID.Focus()

        End Select

    End Sub

    ''' <summary>
    ''' Type index 0 continues to payments; every other type continues to the provider box.
    ''' </summary>
    Private Sub CmbTypeInvoice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        If CmbTypeInvoice.SelectedIndex = 0 Then
            On Error Resume Next
            Select Case e.KeyCode

                Case Keys.Enter

                    If CmbTypeInvoice.SelectedIndex = 0 Then
                        CmbPayments.Focus()
                    Else
                        CmbNameProvider.Focus()
                    End If

            End Select
        Else

            On Error Resume Next
            Select Case e.KeyCode

                Case Keys.Enter

                    CmbNameProvider.Focus()
            End Select
        End If
    End Sub

    Private Sub TxtDiscountItems_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter

                TxtTaxItem.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Control toggles Label26 and TxtPriceCurr only while BtnSave is enabled, and gives
    ''' TxtPriceCurr focus when it is shown.
    ''' </summary>
    Private Sub TxtPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp

        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter

                TxtDiscountItems.Focus()

            Case Keys.ControlKey
                If BtnSave.Enabled = True Then
                    If Label26.Visible = True Then
                        Label26.Visible = False
                        TxtPriceCurr.Visible = False

                    Else
                        Label26.Visible = True
                        TxtPriceCurr.Visible = True
                        TxtPriceCurr.Focus()

                    End If

                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter keeps focus here while the name is blank. Control opens FrmSearchItemsAll filtered by
    ''' the typed name. An empty ItemSearchNo after the dialog closes means nothing was picked.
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
                If CmbItemName.Text.Trim = "" Then Exit Sub

                Dim Frm As New FrmSearchItemsAll
                Frm.GETITEMSNO(CmbItemName.Text, "")
                Frm.ShowDialog()

                If Frm.ItemSearchNo.Trim = "" Then
                    CmbItemName.Focus()

                Else
                    CmbItemNo.Text = Frm.ItemSearchNo
                    CmbItemName.Text = Frm.ItemSearchName
                    ' A blank warehouse number becomes 0 through Val before CInt.
                    CmbWarehoseName.SelectedValue = CInt(Val(Frm.WareSearchNo))
                    ' The item's tax rate is scaled by the provider flag. Item tax 15 with ProTax
                    ' "1" gives 15, and with "0" gives 0.
                    TxtTaxPerItem.Text = Val(Frm.ItemTax) * Val(ProTax)
                    CmbUnitName.Focus()
                    ' The batch is selected after focus moves to the unit box, using the batch
                    ' number returned by the search.
                    CmbBatchNo.SelectedValue = Frm.BacthSearchNo

                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter advances to price only for a quantity above zero. Control shows or hides the bonus
    ''' quantity pair.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp

        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()

                End If

            Case Keys.ControlKey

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

    ''' <summary>
    ''' Same search flow as CmbItemName_KeyUp, but filtered by item number. On Enter, a
    ''' GetUnitBarcode result of 1 moves on to the unit box without the blank check.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)

            Case Keys.Enter

                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else

                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If

            Case Keys.ControlKey
                If CmbItemNo.Text.Trim = "" Then Exit Sub

                Dim Frm As New FrmSearchItemsAll
                Frm.GETITEMSNO("", CmbItemNo.Text)
                Frm.ShowDialog()

                If Frm.ItemSearchNo.Trim = "" Then
                    CmbItemNo.Focus()

                Else
                    CmbItemNo.Text = Frm.ItemSearchNo
                    CmbItemName.Text = Frm.ItemSearchName
                    CmbWarehoseName.SelectedValue = CInt(Val(Frm.WareSearchNo))
                    TxtTaxPerItem.Text = Val(Frm.ItemTax) * Val(ProTax)
                    CmbUnitName.Focus()
                    CmbBatchNo.SelectedValue = Frm.BacthSearchNo

                End If

        End Select
    End Sub

    ''' <summary>
    ''' With the warehouse box disabled, entry skips straight to quantity.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter

                If CmbWarehoseName.Enabled = False Then
                    TxtQty.Focus()
                Else
                    CmbWarehoseName.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter goes to TxtProvNo or the cost center when payment index is 0, depending on whether the
    ''' cost center is enabled, and to the cheque number otherwise. Control opens a provider search
    ''' filtered by invoice type.
    ''' </summary>
    Private Sub CmbNameProvider_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameProvider.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter

                If CmbPayments.SelectedIndex = 0 Then

                    If CmbCostCenter.Enabled = False Then

                        TxtProvNo.Focus()
                    Else
                        CmbCostCenter.Focus()

                    End If

                Else
                    TxtCheckNo.Focus()
                End If

            Case Keys.ControlKey

                Dim Frm As New FrmSearchProviderAll
                Frm.GETTypeNO(CmbTypeInvoice.SelectedIndex)
                Frm.ShowDialog()

                If Frm.CustSearchNo.Trim = "" Then
                    CmbNameProvider.Focus()

                Else
                    ' Setting SelectedValue raises CmbNameProvider_SelectedIndexChanged, which
                    ' reloads the balance and discount percent for the chosen provider.
                    CmbNameProvider.SelectedValue = CInt(Val(Frm.CustSearchNo))
                    CmbNameProvider.Text = Frm.CustSearchName
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Copies the provider discount percent into the line discount with a "%" suffix, so
    ''' TxtQty_TextChanged treats it as a percentage. For example, 5 becomes "5%", and 0 gives a
    ''' flat discount of 0.
    ''' </summary>
    Sub GetPerPro()

        If Val(TxtPerCu.Text) <> 0 Then

            TxtDiscountItems.Text = Val(TxtPerCu.Text) & "%"
        Else
            TxtDiscountItems.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Looks up the provider's account, shows its balance for this branch and financial period, and
    ''' loads the provider's DiscountPriceValue into TxtPerCu. The label colour depends on
    ''' Clsmain.GetBalanceAcc for that account. Any exception resets both values to 0.
    ''' </summary>
    Private Sub CmbNameProvider_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameProvider.SelectedIndexChanged

        Try

            If CmbNameProvider.SelectedValue Is Nothing Then
                LblProviderBalance.Text = 0
                TxtPerCu.Text = 0
            Else

                Dim AccID As String
                AccID = Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameProvider.SelectedValue)

                LblProviderBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", AccID, "BranchID", BranchID, "FinancialID", FinancialID)))

                TxtPerCu.Text = Val(Clsmain.GetEnter8("ProviderCustomers", "DiscountPriceValue", "BranchID", BranchID, "ProviderCustomerID", CmbNameProvider.SelectedValue, "FrmValueCust", 1))

                ' Credit limit and period are loaded only while BtnSave is enabled.
                If BtnSave.Enabled = True Then
                    MaxBalanceProvider()
                End If

                If Clsmain.GetBalanceAcc(AccID, PermissionStringAcc) = True Then
                    LblProviderBalance.ForeColor = Color.White

                Else
                    LblProviderBalance.ForeColor = Color.Navy

                End If
            End If
        Catch ex As Exception
            LblProviderBalance.Text = 0
            TxtPerCu.Text = 0
        End Try

    End Sub
    ''' <summary>
    ''' Reads AccPeriod and MaxBalance from TreeAccount for the provider's account into the status
    ''' labels, and shows "0" for both when no row matches. Exceptions are swallowed, leaving the
    ''' labels unchanged.
    ''' </summary>
    Public Function MaxBalanceProvider()

        Try

            If CmbNameProvider.SelectedValue <> 0 Then

                Using ConnectionString As New SqlConnection
                ConnectionString.ConnectionString = SqlConstring
                Using com As New SqlCommand
                com.Connection = ConnectionString
                ConnectionString.Open()
                com.CommandText = "SELECT AccPeriod,MaxBalance FROM TreeAccount WHERE  AccID= @AccID "
                ' The account id passes through Val and then CStr, so a non-numeric id is sent as
                ' "0".
                com.Parameters.AddWithValue("@AccID", CStr(Val(Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameProvider.SelectedValue))))
                Using reader As SqlDataReader = com.ExecuteReader
                If reader.Read Then
                    TsPeriodProvider.Text = Val(reader("AccPeriod").ToString)
                    ' MaxBalance is rounded to 2 places before Clsmain.GetDis formats it.
                    TsMaxCreditProvider.Text = Clsmain.GetDis(Round(Val(reader("MaxBalance").ToString), 2))

                Else
                    TsPeriodProvider.Text = "0"
                    TsMaxCreditProvider.Text = "0"
                End If
                reader.Close()
                End Using
                ConnectionString.Close()
                End Using
                End Using

            End If

        Catch ex As Exception

        End Try

    End Function

    Private Sub TxtProvNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtProvNo.KeyUp

        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter

                DtProvdDate.Focus()

        End Select
    End Sub

    Private Sub TxtDiscountAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter

                BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtDiscountPer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountPer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter

                BtnSave.Focus()
        End Select
    End Sub
    Private Sub TxtDiscountPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountPer.Leave
        GetDiscountPer()
    End Sub
    ''' <summary>
    ''' Converts the percent into an amount of the totals: totals 200 at 5% gives 10. In edit mode,
    ''' an amount above the totals is rejected and both fields are reset to 0. The amount is then
    ''' spread over the rows.
    ''' </summary>
    Sub GetDiscountPer()
        Try

            TxtDiscountAmount.Text = Math.Round((Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(TxtDiscountPer.Text) * 0.01), 3)
            If BtnSave.Enabled = True Then

                If Val(TxtDiscountAmount.Text) > Val((Clsmain.GetDisNo(TxtTotals.Text))) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If

            End If
            ' Each row gets a share of the discount in proportion to its TotalDetails. With totals
            ' 200, discount 10 and a row of 50, the row discount is 2.5. Tax at 15% on 47.5 is
            ' 7.125, so net = 50 − 2.5 + 7.125 = 54.625.
            For Each Tui As DataGridViewRow In DGVINVOICE.Rows

                ' Zero totals set each row discount to 0, which avoids dividing by zero.
                If Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0 Then
                    Tui.Cells("DiscountDetails").Value = 0
                Else
                    Tui.Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(Tui.Cells("TotalDetails").Value), 3)
                End If
                Tui.Cells("TaxDetails").Value = Math.Round(((Val(Tui.Cells("TotalDetails").Value) - Val(Tui.Cells("DiscountDetails").Value)) * Val(Tui.Cells("TaxPerItem").Value) * 0.01), 3)

                Tui.Cells("NetDetails").Value = Math.Round(Val(Tui.Cells("TotalDetails").Value) - Val(Tui.Cells("DiscountDetails").Value) + Val(Tui.Cells("TaxDetails").Value), 3)
            Next
            ' Runs after every row is updated, so the invoice totals include the new row
            ' discounts, taxes and nets.
            SUMTotal()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub TxtDiscountAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountAmount.Leave
        GetDiscountAmount()

    End Sub
    ''' <summary>
    ''' Same distribution as GetDiscountPer, but takes TxtDiscountAmount exactly as typed. The
    ''' percent field changes only when the amount is rejected and reset to 0.
    ''' </summary>
    Private Sub GetDiscountAmount()
        Try

            Dim Dis As String = "0"
            Dim DisV As String = "0"


            If BtnSave.Enabled = True Then
                If Val(TxtDiscountAmount.Text) > Val((Clsmain.GetDisNo(TxtTotals.Text))) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If


            For Each Row As DataGridViewRow In DGVINVOICE.Rows

                If Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0 Then
                    Row.Cells("DiscountDetails").Value = 0
                Else
                    Row.Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(Row.Cells("TotalDetails").Value), 3)
                End If
                Row.Cells("TaxDetails").Value = Math.Round(((Val(Row.Cells("TotalDetails").Value) - Val(Row.Cells("DiscountDetails").Value)) * Val(Row.Cells("TaxPerItem").Value) * 0.01), 3)

                Row.Cells("NetDetails").Value = Math.Round(Val(Row.Cells("TotalDetails").Value) - Val(Row.Cells("DiscountDetails").Value) + Val(Row.Cells("TaxDetails").Value), 3)

            Next
            SUMTotal()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Control refills the fund list with Arabic or English names to match currentLanguage, then
    ''' restores the earlier selection by value R. Any other language leaves the list as it is.
    ''' </summary>
    Private Sub CmbFund_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter

                CmbNameProvider.Focus()
            Case Keys.ControlKey

                Dim R As Integer
                R = CmbFund.SelectedValue

                If currentLanguage = "ar-Sa" Then

                    Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)

                ElseIf currentLanguage = "en-Us" Then

                    Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)

                End If

                CmbFund.SelectedValue = R

        End Select
    End Sub

    Private Sub CmbFund_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbFund.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Opens the item card for the double-clicked row only when BtnSave is disabled and permission
    ''' 22 is held. The card shares this form's MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False AndAlso DGVINVOICE.CurrentRow IsNot Nothing Then

            If ClsPer.HasPermission(PermissionString, 22) Then
                Dim Frm As New FrmItems
                Frm.MdiParent = Me.MdiParent
                Frm.GetItemNo(Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                Frm.Show()

            End If

        End If
    End Sub
End Class
