' Handles the customer, discount, return and item-picking actions of the cashier invoice form.
' GetDisCustomer reads the selected customer's row for the current branch and sets the shared
' ProTax flag and the CmbPrice level. The discount, return-amount and favourites pickers are modal
' dialogs whose results are copied back into this form's controls. The return-invoice form instead
' opens as a non-modal child of the same MDI parent, so both forms stay usable together.
Imports System.Data.SqlClient
Imports BasicData.ClsClasses
Imports Accounting
Imports SpanProjectAPI
Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the selected customer's tax flag and price level. Only the first matching row is used,
    ''' and an error is shown, leaving CmbPrice as it was.
    ''' </summary>
    Private Sub GetDisCustomer()
        ' Both are declared before the Try so that Finally can close whatever was opened, even
        ' when a failure comes partway through.
        Dim cn As SqlClient.SqlConnection = Nothing
        Dim RDGA As SqlClient.SqlDataReader = Nothing
        Try
            cn = New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand
            cmd.Connection = cn
            cmd.CommandText = "Select DiscountPriceType,DiscountPriceValue,SalemanID,Taxable from ProviderCustomers where BranchID=@BranchID and FrmValueCust=0 and ProviderCustomerID=@CustomerID"
            ' Branch and customer are passed as parameters rather than joined into the SQL text.
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@CustomerID", CmbNameCustomers.SelectedValue)
            RDGA = cmd.ExecuteReader
            ' When no row matches, ProTax and CmbPrice both keep their earlier values.
            If RDGA.Read = True Then
                ' The flag is read through ToString, so a null Taxable value gives "", which counts
                ' as not taxable.
                If RDGA.Item("Taxable").ToString <> "" AndAlso CBool(RDGA.Item("Taxable").ToString) Then
                    ProTax = "1"
                Else
                    ProTax = "0"
                End If
                ' DiscountPriceType is used directly as a list index, so it must fall within
                ' CmbPrice's items. The tax flag is set first, so a level out of range leaves it right.
                CmbPrice.SelectedIndex = CInt(RDGA.Item("DiscountPriceType").ToString)
            End If
            ' Finally closes the reader and connection again, and calling Close a second time on
            ' either does nothing.
            cmd.Dispose()
            RDGA.Close()
            cn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            If RDGA IsNot Nothing Then RDGA.Close()
            If cn IsNot Nothing Then cn.Close()
        End Try


    End Sub
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        BtnGetDiscountUser()
    End Sub
    Public Sub BtnGetDiscountUser()
        ' The dialog is offered only while the box is read-only. When the box is editable, the
        ' cashier types the percentage directly and this does nothing.
        If TxtDiscountPer.ReadOnly Then
            Using FrmDiscountCashier As New FrmDiscountCashier
                ' The dialog receives the invoice type as CmbTypeInvoice's index.
                FrmDiscountCashier.TypeIn = CmbTypeInvoice.SelectedIndex
                FrmDiscountCashier.ShowDialog()
                TxtDiscountPer.Text = FrmDiscountCashier.DisPer
            End Using
            ' This runs after the dialog is disposed, with TxtDiscountPer already holding the
            ' percentage the dialog returned.
            GetDiscountPer()
        End If


    End Sub

    Private Sub TxtSeachInNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSeachInNo.KeyUp
        ' Any error while moving focus is ignored.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter jumps to the cashier button when it is available, otherwise to the
                ' new-invoice button.
                If BtnCashier.Enabled = True Then
                    BtnCashier.Focus()
                Else
                    BtnAdd.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtSeachInNo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSeachInNo.Leave
        LoadDispayInvoices()
    End Sub
    Public Sub RetunInvoice()
        Dim FrmReturnSalesInvoicesCashier = New FrmReturnSalesInvoicesCashier
        ' The return form shares this form's MDI parent and is not modal, so focus goes back to
        ' CmbItemNo at once.
        FrmReturnSalesInvoicesCashier.MdiParent = Me.MdiParent
        FrmReturnSalesInvoicesCashier.Show()
        CmbItemNo.Focus()
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        NewInvoice()
    End Sub

    Private Sub BtnReturnInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReturnInvoice.Click
        RetunInvoice()

    End Sub

    Private Sub BtnFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFav.Click
        Dim FrmItemsMap = New FrmItemsMap
        FrmItemsMap.ShowDialog()
        ' An empty ItemNo means the picker was closed without a choice, and the form is left
        ' unchanged.
        If FrmItemsMap.ItemNo <> "" Then
            CmbItemNo.Text = FrmItemsMap.ItemNo
            If FrmItemsMap.ItemNo <> "" Then
                ' The leave handler is called directly, so a picked item goes through the same
                ' handling as one typed in and left.
                CmbItemNo_Leave(sender, e)
                ' BarCodeAdd is compared as text. When it equals "True", focus returns to the item
                ' box for the next entry; otherwise it moves to the unit.
                If BarCodeAdd = "True" Then
                    CmbItemNo.Focus()
                Else
                    CmbUnitName.Focus()
                End If
            Else
                CmbItemNo.Focus()
            End If
        End If

    End Sub

    Private Sub BtnReturnAmount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReturnAmount.Click
        ReturnAmount()
    End Sub
    Public Sub ReturnAmount()
        Dim FrmReturnAmount = New FrmReturnAmount
        ' This is modal, so the focus change below happens only after the dialog closes.
        FrmReturnAmount.ShowDialog()
        CmbItemNo.Focus()
    End Sub


    Private Sub Label7_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.MouseHover
        ' The tooltip shows both VAT amounts together, the taxed one first and then the untaxed
        ' one.
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & TxtVat1.Text & vbNewLine & Clsmain.GetMsg("NotWithTax") & TxtVat0.Text, Label7)
    End Sub


    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub TxtCardNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCardNo.TextChanged

    End Sub

    Private Sub CmbItemNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.SelectedIndexChanged

    End Sub

End Class
