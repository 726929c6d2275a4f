' Runs the cashier invoice screen's key navigation, item and customer browse dialogs, item and
' company pictures, loyalty-card lookup, invoice-level discount, last-invoice printing and row
' deletion. Values move between this form and the dialogs it opens through shared fields such as
' ItemsNo, NewCusName, NewCardNo, DeleteROW and DeleteDone: a dialog sets them, and this code
' reads them after ShowDialog returns and clears some of them. A card lookup in
' DisplayMobileDiscount can set TxtDiscountPer and then call GetDiscountPer. That method turns the
' percent into an amount from TxtTotals, spreads it over the DGVINVOICE rows, recomputes each
' row's tax and net, and finishes with SUMTotal.
Imports System.Data.SqlClient
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Enter moves on to the item number. F12 refills the fund list in the current UI language; a
    ''' language other than ar-Sa or en-Us skips the refill. On Error Resume Next lets any failure
    ''' in the refill fall through silently.
    ''' </summary>
    Private Sub CmbFund_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.F12
                ' The selected fund is saved before the refill and assigned back afterwards, so
                ' the cashier keeps the same fund when its value is still in the reloaded list.
                Dim i As Integer = CmbFund.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX10("MainData", "MName", "MDCode", "MFrmValue", 0, "MBranchID", BranchID, "MNotes", 0, CmbFund)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX10("MainData", "MNameEng", "MDCode", "MFrmValue", 0, "MBranchID", BranchID, "MNotes", 0, CmbFund)
                End If
                CmbFund.SelectedValue = i
        End Select
    End Sub
    ''' <summary>
    ''' Stores the given item number in the shared ItemsNo field, which BtnBrowse_Click reads once
    ''' the search dialog closes. The function sets no return value, so callers get Nothing.
    ''' </summary>
    Public Function GetItemR(ByVal ItemNoR As String) As Object
        ItemsNo = ItemNoR
    End Function
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        ' The item search opens modally with the "SIn" mode and the text already typed, so ItemsNo
        ' is only read after the dialog has closed.
        Dim FSBrow As New BasicData.FrmSearchItems
        FSBrow.GETITEMSNO("SIn", CmbItemNo.Text)
        FSBrow.ShowDialog()
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            ' Running the Leave handler loads the picked item the same way as when the user tabs
            ' out of the item field.
            CmbItemNo_Leave(sender, e)
            ' ItemsNo is tested again after CmbItemNo_Leave has run. Focus goes to the unit when
            ' it is still set, and to the item name otherwise.
            If ItemsNo <> "" Then
                CmbUnitName.Focus()
            Else
                CmbItemName.Focus()
            End If
            ' Clearing ItemsNo keeps the next browse from reusing this pick when the dialog is
            ' closed without a selection.
            ItemsNo = ""
        End If
    End Sub

    Private Sub BtnBrowse_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnBrowse.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitName.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Together with the other Enter handlers this forms the keyboard path time → fund → item
    ''' number, with the add button leading back to the item number.
    ''' </summary>
    Private Sub TxtTime_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTime.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbFund.Focus()
        End Select
    End Sub

    Private Sub BtnAddItem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
        End Select
    End Sub

    Private Sub BtnAddItem_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnAddItem.MouseClick
        CmbItemNo.Focus()
    End Sub
    ''' <summary>
    ''' Shows the picture stored for the item in CmbItemNo. An empty item number, or any exception,
    ''' shows the company picture instead. A missing row or a NULL Images value makes the cast or
    ''' the Length call throw, which also ends in the company picture.
    ''' </summary>
    Private Sub SHOWPHOTOITEMS()
        Try
            'Products
            If CmbItemNo.Text.Trim <> "" Then

                Dim cmd As SqlClient.SqlCommand
                Dim sqlCon As SqlClient.SqlConnection = New SqlClient.SqlConnection

                sqlCon.ConnectionString = SqlConstring
                Dim sqlCmd As String = "SELECT Images FROM Items WHERE ItemID = @ItemID"
                Dim Image As Byte()
                Dim ms As System.IO.MemoryStream

                If sqlCon.State = ConnectionState.Open Then
                    sqlCon.Close()
                End If

                If sqlCon.State = ConnectionState.Closed Then
                    sqlCon.Open()
                End If
                cmd = New SqlClient.SqlCommand(sqlCmd, sqlCon)
                ' The item number is passed as a parameter rather than joined into the SQL text.
                cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)

                Try
                Image = cmd.ExecuteScalar
                ' A zero-length byte array leaves PictureBox2 showing whatever it showed before.
                If Image.Length > 0 Then
                    ms = New MemoryStream(Image, True)
                    ms.Write(Image, 0, Image.Length)
                    PictureBox2.Image = New Bitmap(ms)

                    ms.Close()
                End If

                Finally
                cmd.Dispose()
                sqlCon.Close()
                End Try


            Else
                'Company
                SHOWPHOTOCOMPANY()
            End If
        Catch ex As Exception
            SHOWPHOTOCOMPANY()
        End Try

    End Sub
    ''' <summary>
    ''' ExecuteScalar returns the CIImage column of the first CompanyInformation row. An empty
    ''' image, no row, a NULL value or any other error all fall back to the built-in LogoIn
    ''' resource.
    ''' </summary>
    Private Sub SHOWPHOTOCOMPANY()
        Try
            'Company
            Dim cmd As SqlClient.SqlCommand
            Dim sqlCon As SqlClient.SqlConnection = New SqlClient.SqlConnection

            sqlCon.ConnectionString = SqlConstring
            Dim sqlCmd As String = "SELECT CIImage FROM CompanyInformation"
            Dim Image As Byte()
            Dim ms As System.IO.MemoryStream


            If sqlCon.State = ConnectionState.Open Then
                sqlCon.Close()
            End If

            If sqlCon.State = ConnectionState.Closed Then
                sqlCon.Open()
            End If
            cmd = New SqlClient.SqlCommand(sqlCmd, sqlCon)

            Try
            Image = cmd.ExecuteScalar
            If Image.Length > 0 Then
                ms = New MemoryStream(Image, True)
                ms.Write(Image, 0, Image.Length)
                PictureBox2.Image = New Bitmap(ms)

                ms.Close()
            Else
                PictureBox2.Image = My.Resources.LogoIn
            End If

            Finally
            cmd.Dispose()
            sqlCon.Close()
            End Try


        Catch ex As Exception
            PictureBox2.Image = My.Resources.LogoIn
        End Try
    End Sub
    Private Sub TxtCardNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCardNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameSalesman.Focus()
        End Select
    End Sub

    Private Sub TxtCardNo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCardNo.Leave
        ' Leaving the card field always re-runs the lookup, so a cleared or changed card number
        ' also resets or reapplies the card discount.
        DisplayMobileDiscount()
    End Sub

    ''' <summary>
    ''' Looks up TxtCardNo in CustomersPoints. For a row whose PoCustomerType is 0, it copies the
    ''' customer fields into the screen and the shared New* fields, then may apply objDis(0) as the
    ''' discount percent. A non-zero type shows NoActiveCardNo and clears the card and name without
    ''' touching the discount. Any exception, including one from objDis, is swallowed.
    ''' </summary>
    Sub DisplayMobileDiscount()
        Try
            If TxtCardNo.Text <> "" Then
                Dim sqlCon As SqlConnection
                sqlCon = New SqlClient.SqlConnection
                sqlCon.ConnectionString = SqlConstring
                Dim sqlcmd As New SqlCommand
                sqlcmd.Connection = sqlCon
                If sqlCon.State = ConnectionState.Closed Then
                    sqlCon.Open()
                End If
                Try
                sqlcmd.CommandText = "Select * from CustomersPoints where PoCustomerCardNo=@CardNo"
                sqlcmd.Parameters.AddWithValue("@CardNo", TxtCardNo.Text)
                Dim reader As SqlDataReader
                reader = sqlcmd.ExecuteReader()
                If reader.Read = True Then

                    If Val(reader.Item("PoCustomerType")) = 0 Then
                        TxtCardNo.Text = reader.Item("PoCustomerCardNo").ToString()
                        TxtCustomerName.Text = reader.Item("PoCustomerName").ToString()
                        NewCusName = TxtCustomerName.Text
                        NewCardNo = TxtCardNo.Text
                        NewAddreCu = reader.Item("PoCustomerAddress").ToString()
                        NewMobieCu = reader.Item("PoCustomerMobile").ToString()
                        TaxNoCu = reader.Item("TaxNo").ToString()
                        EmailCust = reader.Item("PoCustomerEmail").ToString()
                        '---------
                        If Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                            If Val(objDis(2)) = 0 Then
                                TxtDiscountPer.Text = Val(objDis(0))
                                GetDiscountPer()
                            End If
                        End If
                        '---------
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NoActiveCardNo"), Clsmain.GetMsg("HeaderRepN"))
                        TxtCustomerName.Text = ""
                        TxtCardNo.Text = ""
                        EmailCust = ""
                        TxtCustomerName.Focus()
                    End If

                Else
                    ' An unknown card number is cleared. Under the same threshold test the percent
                    ' is set back to 0, which removes a discount an earlier card had applied.
                    TxtCardNo.Text = ""
                    EmailCust = ""
                    If Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                        If Val(objDis(2)) = 0 Then
                            TxtDiscountPer.Text = 0
                            GetDiscountPer()
                        End If
                    End If
                End If
                reader.Close()
                Finally
                sqlcmd.Dispose()
                sqlCon.Close()
                End Try
            Else
                ' An empty card field takes the same reset path as an unknown card.
                If Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                    If Val(objDis(2)) = 0 Then
                        TxtDiscountPer.Text = 0
                        GetDiscountPer()
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashier.Click
        BTNPRINTLASTINVOICE()
    End Sub
    ''' <summary>
    ''' Prints the invoice in TxtID. If TxtID is empty, it first takes the highest InvoiceCode for
    ''' the current branch, financial period, user and FrmValue 9. An empty result from that lookup
    ''' prints nothing.
    ''' </summary>
    Sub BTNPRINTLASTINVOICE()
        Try

            If TxtID.Text = "" Then
                TxtID.Text = Clsmain.MaxAccount("Select  max(InvoiceCode) from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and UserID=" & UserLoginID & " and FrmValue=9")
            End If
            If TxtID.Text <> "" Then
                BTNPRINTED()

                ' With BtnSave disabled the form is reset through NEWRECORD. With it enabled only
                ' TxtID is cleared, so the id fetched for printing does not stay on the invoice
                ' being edited.
                If BtnSave.Enabled = False Then
                    NEWRECORD()
                Else
                    TxtID.Text = ""
                End If
            End If


        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtDiscountPer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountPer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtDiscountPer_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscountPer.Leave
        GetDiscountPer()
    End Sub
    ''' <summary>
    ''' Turns the percent into an amount, amount = totals × percent / 100 rounded to 3 decimals. For
    ''' example, totals 200 at 12.5% give 25. The amount is then spread over the rows and the totals
    ''' are recomputed.
    ''' </summary>
    Sub GetDiscountPer()
        Try
            TxtDiscountAmount.Text = Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(TxtDiscountPer.Text) * 0.01, 3)

            ' The cap check only runs while BtnSave is enabled. A percent above 100, such as 120
            ' on 200 (240 > 200), shows MaxDiscN and resets both the amount and the percent to 0.
            If BtnSave.Enabled = True Then
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If

            '-------------------------------
            'ToDiscount
            For Each row As DataGridViewRow In DGVINVOICE.Rows

                ' Each row takes the share amount / totals × row total, with 0 when the totals are
                ' 0 so nothing is divided by zero. For example, 25 off 200 on a row of 80 gives
                ' 10. Each share is rounded to 3 decimals, so the row discounts can differ from
                ' the entered amount by a few thousandths.
                row.Cells("DiscountDetails").Value = If(Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0, 0, Math.Round((Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text))) * Val(row.Cells("TotalDetails").Value), 3))
                row.Cells("TaxDetails").Value = Math.Round((Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value)) * Val(row.Cells("TaxPerItem").Value) * 0.01, 3)
                row.Cells("NetDetails").Value = Math.Round(Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value) + Val(row.Cells("TaxDetails").Value), 3)
            Next

            ' SUMTotal runs after every row has been rewritten, so the invoice totals reflect the
            ' new discount, tax and net values.
            SUMTotal()


        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtDiscountAmount_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscountAmount.Leave
        GetDiscountAmount()
    End Sub
    ''' <summary>
    ''' Works like GetDiscountPer but starts from the typed amount. TxtDiscountPer is not
    ''' recalculated, so it keeps its previous value unless the cap check resets both fields to 0.
    ''' </summary>
    Private Sub GetDiscountAmount()
        Try
            If BtnSave.Enabled = True Then
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If
            '-------------------------------
            'ToDiscount
            For Each row As DataGridViewRow In DGVINVOICE.Rows

                ' Uses the same proportional split, tax and net formulas as GetDiscountPer, so
                ' either entry path leaves the rows in the same state.
                row.Cells("DiscountDetails").Value = If(Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0, 0, Math.Round((Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text))) * Val(row.Cells("TotalDetails").Value), 3))
                row.Cells("TaxDetails").Value = Math.Round((Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value)) * Val(row.Cells("TaxPerItem").Value) * 0.01, 3)
                row.Cells("NetDetails").Value = Math.Round(Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value) + Val(row.Cells("TaxDetails").Value), 3)
            Next
            SUMTotal()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnBrows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrows.Click
        ShowCustomer()
    End Sub
    ''' <summary>
    ''' Opens the customer detail dialog modally for the current invoice with TSave set to False.
    ''' Afterwards it copies NewCusName and NewCardNo back from the shared fields and re-runs the
    ''' card lookup, so the card discount follows the chosen customer.
    ''' </summary>
    Sub ShowCustomer()
        Dim CC As New FrmDetailCustomer
        CC.InvoiceNo = TxtID.Text
        CC.TSave = False
        CC.ShowDialog()
        TxtCustomerName.Text = NewCusName
        TxtCardNo.Text = NewCardNo
        DisplayMobileDiscount()
        CmbNameSalesman.Focus()
    End Sub
    ''' <summary>
    ''' Index 0 leads to the fund, or to the item number when the fund is disabled. Any other
    ''' invoice type leads to the customer combo.
    ''' </summary>
    Private Sub CmbTypeInvoice_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        If CmbTypeInvoice.SelectedIndex = 0 Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    If CmbFund.Enabled = True Then
                        CmbFund.Focus()
                    Else
                        CmbItemNo.Focus()
                    End If
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbNameCustomers.Focus()

            End Select
        End If
    End Sub

    Private Sub CmbTypeInvoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        ' Only index 1 switches to customer mode, and every other index restores the fund layout.
        ' The label text changes only for the two known languages.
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
            BtnBrows.Enabled = False
            PictureBox1.Visible = False

            ' The lookup runs with whatever is left in the now-disabled card field. When that
            ' field is empty, this can reset the card percent to 0.
            DisplayMobileDiscount()
        Else
            CmbFund.Visible = True
            CmbNameCustomers.Visible = False
            If currentLanguage = "ar-Sa" Then
                LblType.Text = "الصندوق"
            ElseIf currentLanguage = "en-Us" Then
                LblType.Text = "Cashier"
            End If
            TxtCardNo.Enabled = True
            TxtCustomerName.Enabled = True
            BtnBrows.Enabled = True
            PictureBox1.Visible = True
        End If
    End Sub

    Private Sub CmbNameCustomers_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.F12
                ' The search dialog receives the invoice type index. An empty CustSearchNo means
                ' nothing was picked, so focus stays on the combo.
                Dim SCUST As New FrmSearchCustomerAll
                SCUST.GETTypeNO(CmbTypeInvoice.SelectedIndex)
                SCUST.ShowDialog()
                If SCUST.CustSearchNo.Trim = "" Then
                    CmbNameCustomers.Focus()
                Else
                    CmbNameCustomers.SelectedValue = SCUST.CustSearchNo
                    CmbNameCustomers.Text = SCUST.CustSearchName
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Finds the account of the selected customer through GetEnter4 and reads its period, credit
    ''' limit and branch balance. A missing balance becomes 0 through isnull. The results go to the
    ''' status fields, with amounts rounded to 2 decimals. No matching row, or any exception, sets
    ''' all three fields to "0". The function sets no return value.
    ''' </summary>
    Public Function MaxBalanceCustomers() As Object
        Try
            Dim sqlCon As SqlConnection
            sqlCon = New SqlClient.SqlConnection
            sqlCon.ConnectionString = SqlConstring
            Dim sqlcmd As New SqlCommand
            sqlcmd.Connection = sqlCon
            If sqlCon.State = ConnectionState.Closed Then
                sqlCon.Open()
            End If
            Try
            ' Val turns the looked-up account id into a number before it is placed in the query
            ' text, and BranchID is inserted directly.
            sqlcmd.CommandText = "SELECT AccPeriod,MaxBalance,isnull((Select Balance from ViewChartOfAccount where ViewChartOfAccount.AccID=TreeAccount.AccID and ViewChartOfAccount.BranchID=" & BranchID & "),0) as Balance FROM TreeAccount WHERE  AccID= '" & Val(Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue)) & "' "
            Dim reader As SqlDataReader
            reader = sqlcmd.ExecuteReader()
            If reader.Read = True Then

                TsPeriodCustomer.Text = Val(reader.Item("AccPeriod").ToString())
                TsMaxCreditCustomers.Text = Math.Round(Val(reader.Item("MaxBalance").ToString()), 2)
                TxtCustomerBalance.Text = Math.Round(Val(reader.Item("Balance").ToString()), 2)
            Else
                TsPeriodCustomer.Text = "0"
                TsMaxCreditCustomers.Text = "0"
                TxtCustomerBalance.Text = "0"
            End If
            reader.Close()
            Finally
            sqlcmd.Dispose()
            sqlCon.Close()
            End Try

        Catch ex As Exception
            TsPeriodCustomer.Text = "0"
            TsMaxCreditCustomers.Text = "0"
            TxtCustomerBalance.Text = "0"

        End Try
    End Function

    Private Sub TxtTax_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                ' Enter skips the net field when it is read-only and goes straight to the add
                ' button.
                If TxtNetItems.ReadOnly = False Then
                    TxtNetItems.Focus()
                Else
                    BtnAddItem.Focus()
                End If


        End Select
    End Sub

    Private Sub BtnOpenCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenCash.Click
        OpenCashDrower()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If CmbItemNo.Text.Trim <> "" Then
            ' The item image form opens modeless for the current item number. With no item number,
            ' clicking the picture does nothing.
            Dim ItemIm As New BasicData.FrmImageItems
            ItemIm.GETITEMSNO(CmbItemNo.Text)
            ItemIm.Show()
        End If

    End Sub

    Private Sub BtnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelete.Click
        DeleteItems()
    End Sub
    ''' <summary>
    ''' Removes the row whose index is stored in DeleteROW, but only when the current row's
    ''' OfferItem is "0" and DeleteROW is set. Offer rows are left alone without a message, and any
    ''' exception is swallowed.
    ''' </summary>
    Sub DeleteItems()
        Try
            Dim DialogResult As String
            If DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString = "0" Then
                If DeleteROW <> "" Then
                    ' A user without permission 346 must get through FrmDeleteItemCashier. That
                    ' form has to leave DeleteDone non-empty, and the value is cleared here so the
                    ' next deletion asks again.
                    If ClsPer.HasPermission(PermissionString, 346) = False Then
                        Dim FM As New FrmDeleteItemCashier
                        FM.ShowDialog()
                        If DeleteDone = "" Then Exit Sub
                        DeleteDone = ""
                    End If
                    DialogResult = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If DialogResult = vbYes Then
                        ' Item id and batch are read before RemoveAt because the current row
                        ' changes once a row is removed. They are then passed to DeleteMulteRows
                        ' with the grid.
                        Dim itemd As String = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                        Dim batc As String = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        DeleteMulteRows(DGVINVOICE, itemd, batc)
                        ' After the removal the offer prices, totals and entry fields are rebuilt
                        ' in this order, and DeleteROW is cleared so a second click deletes
                        ' nothing until a row is selected again.
                        GetOfferPrice("D")
                        SUMTotal()
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        DeletePermission()
                        CmbItemNo.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtNetItems_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNetItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

    Private Sub CmbNameCustomers_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.Leave

        ' For invoice type 0 only ProTax is set to "1". Any other type loads the customer's
        ' discount through GetDisCustomer.
        If CmbTypeInvoice.SelectedIndex = 0 Then
            ProTax = "1"
        Else
            GetDisCustomer()
        End If

    End Sub
End Class
