' Code-behind for the purchase return form's discount, unit-price and unit-summary logic, plus its
' keyboard navigation and balance display. An invoice-level discount, entered as an amount or as a
' percent, is spread over the grid rows in proportion to each row's TotalDetails. Each row's tax
' and net are then recomputed, and SUMTotal runs last so the totals reflect those rows. The
' ItemsNo field is filled through GetItemR while the item search dialog is open, and
' BtnBrowse_Click reads and clears it. FillGridUnit calls SumUnit once per unit code to build the
' per-unit quantity text.
Imports System.Data.SqlClient
Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works from the discount amount. Example: totals 200, discount 20 and a row total 50 give a
    ''' row discount of 5; at 15% tax the row tax is (50-5)*0.15 = 6.75 and the net is 51.75. Any
    ''' exception leaves the rows as far as they got, and SUMTotal is not reached.
    ''' </summary>
    Private Sub GetDiscountAmount()
        Try
            Dim TotalInv, sumQty As String
            sumQty = "0"
            TotalInv = "0"
            If BtnSave.Enabled Then
                ' The cap is checked only while BtnSave is enabled. Both the amount and the
                ' percent are reset so the two fields stay consistent.
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If
            For Each ro As DataGridViewRow In DGVINVOICE.Rows
                ' A zero total would divide by zero, so each row's discount is set to 0 instead.
                If Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0 Then
                    ro.Cells("DiscountDetails").Value = 0
                Else
                    ro.Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(ro.Cells("TotalDetails").Value), 3)
                End If
                ' Tax is charged on the row total after its share of the discount, rounded to 3
                ' decimals, so it must be computed after DiscountDetails.
                ro.Cells("TaxDetails").Value = Math.Round(((Val(ro.Cells("TotalDetails").Value) - Val(ro.Cells("DiscountDetails").Value))) * Val(ro.Cells("TaxPerItem").Value) * 0.01, 3)
                ro.Cells("NetDetails").Value = Math.Round(Val(ro.Cells("TotalDetails").Value) - Val(ro.Cells("DiscountDetails").Value) + Val(ro.Cells("TaxDetails").Value), 3)
            Next
            ' Runs after the loop so the summed totals see every updated row.
            SUMTotal()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtDiscountAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountAmount.Leave
        GetDiscountAmount()
    End Sub

    Private Sub TxtNote_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDiscountAmount.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the item card for the clicked row only when BtnSave is disabled and permission 22 is
    ''' granted.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) = True Then
                If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
                Dim Dt As New BasicData.FrmItems
                Dt.MdiParent = Me.MdiParent
                Dt.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                Dt.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only stores the item number in the shared ItemsNo field; it returns no value.
    ''' </summary>
    Function GetItemR(ByVal ItemNoR As String)
        ItemsNo = ItemNoR
    End Function

    ''' <summary>
    ''' The search dialog is modal, so ItemsNo can be checked right after ShowDialog returns.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim BrItems As New BasicData.FrmSearchItems
        BrItems.GETITEMSNO("RPIn", CmbItemNo.Text)
        BrItems.ShowDialog()
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            ' Runs the item-number leave logic as if the user had typed the number and left the
            ' field.
            CmbItemNo_Leave(sender, e)
            ' Cleared so a later browse with no selection does not reuse the previous item.
            ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter  ' Enter
                CmbTypeReturn.Focus()
            ' The Ctrl key opens a search dialog. A returned NOR of "0" means nothing was chosen
            ' and the selection is kept.
            Case Keys.ControlKey
                Dim GL As New BasicData.FrmSearchData
                GL.Frm = "1"
                GL.ShowDialog()
                If GL.NOR <> "0" Then
                    Me.CmbCostCenter.SelectedValue = CInt(Val(GL.NOR))
                End If
        End Select
    End Sub

    Private Sub TxtTaxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Enter moves focus only when the first invoice type is selected. It goes to the fund
            ' when that combo is enabled, otherwise to the return type.
            Case Keys.Enter : If CmbTypeInvoice.SelectedIndex = 0 Then
                If CmbFund.Enabled = True Then
                    CmbFund.Focus()
                Else
                    CmbTypeReturn.Focus()
                End If
            End If
        End Select
    End Sub

    Private Sub TxtTaxNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxNo.Leave
        TxtTaxNo.Visible = False
        LblTaxNo.Visible = False
    End Sub

    ''' <summary>
    ''' Shows or hides the tax number field and its label together, only for the first invoice type.
    ''' </summary>
    Private Sub BtnBrows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrows.Click
        If CmbTypeInvoice.SelectedIndex = 0 Then
            If TxtTaxNo.Visible = True Then
                TxtTaxNo.Visible = False
                LblTaxNo.Visible = False
            Else
                TxtTaxNo.Visible = True
                LblTaxNo.Visible = True
                TxtTaxNo.Focus()
            End If
        End If
    End Sub

    Private Sub TxtNetItems_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNetItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Back-calculates the unit price from a tax-inclusive net amount. Example: net 115, tax 15%,
    ''' discount 0, quantity 2 gives tax 115-115/1.15 = 15 and price (115-15)/2 = 50, and 50*2+15
    ''' rebuilds 115.
    ''' </summary>
    Private Sub TxtNetItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNetItems.Leave
        If TxtNetItems.ReadOnly = False Then
            If Val(TxtQty.Text) > 0 Then
                ShowAmountPercent(TxtDiscountItems.Text)
                Dim TxtNetItemsN As String = Math.Round(Val(TxtNetItems.Text), 3)
                ' Removes the tax that is included in the net: net - net/(1 + rate).
                Dim TxtTaxPerItemN As String = Math.Round(Val(TxtNetItemsN) - (Val(TxtNetItemsN) / (Val(TxtTaxPerItem.Text) * 0.01 + 1)), 3)
                Dim TxtDiscountItemsN As String = Math.Round(Val(TxtDiscountItems.Text), 3)
                Dim TxtPriceN As String = Math.Round((Val(TxtNetItemsN) + Val(TxtDiscountItemsN) - Val(TxtTaxPerItemN)) / Val(TxtQty.Text), 3)
                Dim TotalDisCount As String = "0"
                Dim TotalNet As String = "0"
                ' When rounding keeps price*qty - discount + tax from rebuilding the net, the
                ' discount is dropped and the price is raised instead.
                If Val(TxtNetItemsN) <> Math.Round(Val(TxtPriceN) * Val(TxtQty.Text) - Val(TxtDiscountItemsN) + Val(TxtTaxPerItemN), 3) Then
                    TxtDiscountItemsN = 0
                    TxtPriceN = Math.Round((Val(TxtNetItemsN) + Val(TxtDiscountItemsN) - Val(TxtTaxPerItemN)) / Val(TxtQty.Text), 3)
                    ' Raises the price in steps of 0.001 until price*qty overshoots net - tax, and
                    ' the overshoot becomes the discount. Example: net 100, tax 0, qty 3 starts at
                    ' 33.333 (overshoot -0.001), steps to 33.334, and ends with discount 0.002.
                    While True
                        TotalDisCount = Math.Round(Val(TxtPriceN) * Val(TxtQty.Text) - Val(TxtNetItemsN) + Val(TxtTaxPerItemN), 3)
                        If Val(TotalDisCount) > 0 Then
                            TxtPrice.Text = Math.Round(Val(TxtPriceN), 3)
                            TxtDiscountItems.Text = Math.Round(Val(TotalDisCount), 3)
                            Exit While
                        Else
                            TxtPriceN = Math.Round(Val(TxtPriceN) + 0.001, 3)
                        End If
                    End While
                Else
                    TxtPrice.Text = Math.Round(Val(TxtPriceN), 3)
                End If
            Else
                ' A quantity of zero or less sets the price to 0, which also avoids dividing by
                ' the quantity.
                TxtPrice.Text = 0
            End If
        End If
    End Sub

    Private Sub TxtTaxTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxTotal.TextChanged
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
    ''' Same row distribution as GetDiscountAmount, except that the amount is first derived from the
    ''' percent.
    ''' </summary>
    Sub GetDiscountPer()
        Try
            ' Example: totals 200 at 10% gives an amount of 20.
            TxtDiscountAmount.Text = Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(TxtDiscountPer.Text) * 0.01, 3)
            If BtnSave.Enabled Then
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If
            For Each ro As DataGridViewRow In DGVINVOICE.Rows
                If Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0 Then
                    ro.Cells("DiscountDetails").Value = 0
                Else
                    ro.Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(ro.Cells("TotalDetails").Value), 3)
                End If
                ro.Cells("TaxDetails").Value = Math.Round(((Val(ro.Cells("TotalDetails").Value) - Val(ro.Cells("DiscountDetails").Value))) * Val(ro.Cells("TaxPerItem").Value) * 0.01, 3)
                ro.Cells("NetDetails").Value = Math.Round(Val(ro.Cells("TotalDetails").Value) - Val(ro.Cells("DiscountDetails").Value) + Val(ro.Cells("TaxDetails").Value), 3)
            Next
            SUMTotal()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handles leaving either the quantity or the price. Return type index 1 forces a zero line
    ''' discount.
    ''' </summary>
    Private Sub TxtQty_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.Leave, TxtPrice.Leave
        If CmbTypeReturn.SelectedIndex = 1 Then
            TxtDiscountItems.Text = 0
        Else
            ' The value from GetPriceReturn is applied as a percentage of qty*price. Example: 10
            ' with qty 4 and price 25 gives 10*(100*0.01) = 10.
            TxtDiscountItems.Text = Math.Round((Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "12", "DR"))) * (Val(TxtQty.Text) * Val(TxtPrice.Text) * 0.01), 3)
        End If
    End Sub

    Private Sub LblPerTax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblPerTax.Click
    End Sub

    ''' <summary>
    ''' Looks up the fund's account in MainData, then reads that account's balance for the current
    ''' branch and financial period. The label colour follows GetBalanceAcc.
    ''' </summary>
    Private Sub CmbFund_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFund.SelectionChangeCommitted
        If CmbFund.SelectedValue Is Nothing Then
            LblProviderBalance.Text = 0
        Else
            Dim ProvidersAcc As String = Clsmain.GetEnter4("MainData", "MAccID", "MDCode", CmbFund.SelectedValue)
            LblProviderBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", ProvidersAcc, "BranchID", BranchID, "FinancialID", FinancialID)))
            If Clsmain.GetBalanceAcc(ProvidersAcc, PermissionStringAcc) Then
                LblProviderBalance.ForeColor = Color.White
            Else
                LblProviderBalance.ForeColor = Color.Navy
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same balance display for the selected provider, whose account comes from ProviderCustomers.
    ''' Any failure shows 0.
    ''' </summary>
    Private Sub CmbNameProvider_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameProvider.SelectedIndexChanged
        Try
            If CmbNameProvider.SelectedValue Is Nothing Then
                LblProviderBalance.Text = 0
            Else
                Dim ProvidersAcc As String = Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameProvider.SelectedValue)
                LblProviderBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", ProvidersAcc, "BranchID", BranchID, "FinancialID", FinancialID)))
                If Clsmain.GetBalanceAcc(ProvidersAcc, PermissionStringAcc) Then
                    LblProviderBalance.ForeColor = Color.White
                Else
                    LblProviderBalance.ForeColor = Color.Navy
                End If
            End If
        Catch ex As Exception
            LblProviderBalance.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the UI language. Any other language value leaves the
    ''' layout unchanged.
    ''' </summary>
    Private Sub CmbNameProvider_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameProvider.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Reuses the label's click handler so the button and the label behave the same.
    ''' </summary>
    Private Sub BtnBrowseGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds Quantity and QuantityBouns over every grid row whose UnitID equals ID, skipping DBNull
    ''' units. It returns 0 when no row matches. Example: rows with 3+1 and 2+0 give 6.
    ''' </summary>
    Function SumUnit(ByVal ID As String)
        Try
            SumUnit = 0
            For Each ro As DataGridViewRow In DGVINVOICE.Rows
                If Not IsDBNull(ro.Cells("UnitID").Value) AndAlso ro.Cells("UnitID").Value = ID Then
                    SumUnit = Clsmain.CellQty(ro.Cells("Quantity").Value) + Clsmain.CellQty(ro.Cells("QuantityBouns").Value) + Val(SumUnit)
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Builds one "quantity name" line for each MainData entry with MFrmValue 1 whose grid total is
    ''' positive. A failed query leaves LblQtyUnit unchanged.
    ''' </summary>
    Private Sub FillGridUnit()
        Try
            Dim dt As New DataTable
            Dim R As String = ""
            Dim R1 As String = ""
            Dim SqlCon_adaptor As SqlDataAdapter
            Dim Sqlcmd As SqlCommandBuilder
            SqlCon_adaptor = New SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            Sqlcmd = New SqlCommandBuilder(SqlCon_adaptor)
            dt.Clear()
            SqlCon_adaptor.Fill(dt)
            For i As Integer = 0 To dt.Rows.Count - 1
                R1 = SumUnit(dt.Rows(i).Item("MDCode").ToString)
                If Val(R1) > 0 Then
                    If R = "" Then
                        R = R1 & " " & dt.Rows(i).Item("MName").ToString
                    Else
                        ' Each new line is prepended, so entries appear in reverse of the query
                        ' order. Query order A then B shows B on the first line.
                        R = R1 & " " & dt.Rows(i).Item("MName").ToString & vbNewLine & R
                    End If
                End If
            Next
            LblQtyUnit.Text = R
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CmbUnitName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Shows both the with-tax and without-tax totals in one tooltip.
    ''' </summary>
    Private Sub Label7_MouseHover(sender As Object, e As EventArgs) Handles Label7.MouseHover
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & TxtVat1.Text & vbNewLine & Clsmain.GetMsg("NotWithTax") & TxtVat0.Text, Label7)
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub TxtInvoiceSalesNo_TextChanged(sender As Object, e As EventArgs) Handles TxtInvoiceSalesNo.TextChanged

    End Sub
End Class
