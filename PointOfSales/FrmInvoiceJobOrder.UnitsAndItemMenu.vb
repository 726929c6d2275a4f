' Supports item entry on the job-order invoice form: keyboard moves between fields, warehouse
' choice reloads batch lists, a guard on salesman changes, a per-unit quantity summary and the
' item lookup menus. The salesman value is saved in SaID on focus so that SelectedIndexChanged can
' put it back once the grid already holds lines. The lookup menus open search dialogs and copy the
' chosen item, warehouse, batch and tax into the entry controls. FillGridUnit reads the unit list
' and calls SumUnit once per unit to total the grid quantities.
Imports System.Data.SqlClient
Partial Public Class FrmInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    Private Sub CmbBatchNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        ' On Error Resume Next makes any failure while moving focus pass silently.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : TxtQty.Focus()
        End Select
    End Sub

    Private Sub CmbBatchNoR_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNoR.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : TxtQtymr.Focus()
        End Select
    End Sub


    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        ' Reloads the batch list for the current item, branch and just-committed warehouse, so the
        ' batch choices always match the selected warehouse.
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub
    Private Sub CmbWarehoseNameMr_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehoseNameMr.SelectionChangeCommitted
        Clsmain.GetBatchNo(CmbItemNoMr.Text, BranchID, CmbWarehoseNameMr.SelectedValue, CmbBatchNoR)
    End Sub

    Private Sub DGVINVOICER_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICER.CellContentClick

    End Sub

    Private Sub CmbNameSalesman_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.GotFocus
        ' Saves the salesman shown before any change, which the change handler uses to undo a
        ' rejected choice.
        SaID = CmbNameSalesman.SelectedValue
    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged
        ' The guard applies only while saving is enabled and the invoice grid already has lines.
        If BtnSave.Enabled Then
            If DGVINVOICE.Rows.Count > 0 Then

                ' If any grid line has warehouse 0, the salesman change is always undone.
                If GetWareHouseT() = True Then
                    CmbNameSalesman.SelectedValue = CInt(Val(SaID))
                Else
                    ' Otherwise the new salesman is kept only when their HisWarhouse value is 0;
                    ' any other value undoes the change.
                    If Clsmain.MaxAccount("SELECT HisWarhouse FROM SalesManInfo where  BranchID=" & BranchID & " and SalesManCode=" & CmbNameSalesman.SelectedValue & "") = 0 Then
                    Else
                        CmbNameSalesman.SelectedValue = CInt(Val(SaID))
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True at the first row whose WarehouseID is 0; an exception during the scan is
    ''' swallowed and the result found so far is returned.
    ''' </summary>
    Public Function GetWareHouseT() As Boolean
        Dim Rflag As Boolean = False
        Try
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.Cells("WarehouseID").Value = 0 Then
                    Rflag = True
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        Return Rflag

    End Function


    'open form 
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            ' Opens only rows with a non-empty invoice ID; if the cell is null, the exception is
            ' caught and nothing opens.
            If DataGridView1.CurrentRow.Cells("InvoiceID1").Value.ToString <> "" Then
                Dim Frm As New FrmSalesInvoices
                ' A stored width of "0" leaves the sales form at its default width.
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    Frm.Width = Clsmain.GetSizeWForm("Sales")
                End If
                Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DataGridView1.CurrentRow.Cells("InvoiceID1").Value.ToString))
                ' Sharing this form's MDI parent opens the invoice as a sibling window inside the
                ' same container.
                Frm.MdiParent = MdiParent
                Frm.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnBrowseGaid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        ' The browse button reuses the label's click logic, so both controls act the same.
        LblGaidNo_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Untyped, so it returns Object; it adds up Quantity over the rows whose UnitID equals ID and
    ''' returns 0 when none match, e.g. rows for unit "3" with quantities 2 and 5 give 7.
    ''' </summary>
    Public Function SumUnit(ByVal ID As String)
        Try
            SumUnit = 0
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.Cells("UnitID").Value = ID Then
                    SumUnit = Val(r.Cells("Quantity").Value) + Val(SumUnit)
                End If
            Next

        Catch ex As Exception

        End Try
    End Function
    Private Sub FillGridUnit()
        Try
            ' Create the SqlDataAdapter object
            Dim da As SqlDataAdapter
            Dim dt As DataTable = New DataTable
            Dim qty As String = ""
            ' Create the SqlCommandBuilder to generate INSERT, UPDATE, DELETE SQL statements
            Dim cmd As SqlCommandBuilder
            Dim SumUnitS As String = ""
            ' Set the SELECT SQL statement
            da = New SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)

            ' Create the SqlCommandBuilder to generate INSERT, UPDATE, DELETE SQL statements
            cmd = New SqlCommandBuilder(da)
            dt.Clear()
            da.Fill(dt)
            For x As Integer = 0 To dt.Rows.Count - 1
                SumUnitS = SumUnit(dt.Rows(x)("MDCode").ToString)
                ' Units whose total is 0 or less are left out of the summary.
                If Val(SumUnitS) > 0 Then
                    If qty = "" Then
                        qty = SumUnitS & " " & dt.Rows(x)("MName").ToString
                    Else
                        ' Each new unit is placed above the text built so far, so the query's last
                        ' unit comes first: Box 2 then Piece 5 gives "5 Piece" above "2 Box".
                        qty = SumUnitS & " " & dt.Rows(x)("MName").ToString & vbCrLf & qty
                    End If
                End If
            Next
            ' The label is empty when no unit has a positive total.
            LblQtyUnit.Text = qty
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MAlterItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MAlterItems.Click
        Try
            Dim Frm As New BasicData.FrmSearchItemsAlternative
            Frm.GETITEMSNO(CmbItemNo.Text)
            Frm.ShowDialog()

            ' A blank ItemSearchNo means the dialog closed without a choice.
            If Frm.ItemSearchNo.Trim = "" Then
                CmbItemNo.Focus()
            Else
                CmbItemNo.Text = Frm.ItemSearchNo
                CmbItemName.Text = Frm.ItemSearchName
                ' The name columns follow currentLanguage; any value other than these two leaves
                ' the unit and warehouse lists unfilled.
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                Else
                    If currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                End If
                WareID = Frm.WareSearchNo
                ' The warehouse must be set before GetBatchNo, and the batch chosen only after the
                ' list is filled; in any other order the selection has no matching entry.
                CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = Frm.BacthSearchNo
                ' The line tax is the item's tax factor times ProTax.
                TxtTaxPerItem.Text = Val(Frm.ItemTax) * Val(ProTax)
                TxtQty.Focus()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MSearchItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSearchItem.Click
        Dim Frm As New BasicData.FrmSearchItems()
        Frm.GETITEMSNO("SIn", CmbItemNo.Text)
        Frm.ShowDialog()

        ' This dialog returns its choice through the shared ItemsNo, which is cleared afterwards
        ' so a later cancelled search is not taken for a choice.
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            ' Calls the item-number Leave handler directly to load the item details.
            CmbItemNo_Leave(sender, e)
            ItemsNo = ""
            CmbUnitName.Focus()

        End If
    End Sub

    Private Sub MPriceItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPriceItems.Click
        Try
            Dim Frm As New BasicData.FrmSearchItemsAll
            Frm.GETITEMSNO("", CmbItemNo.Text)
            Frm.ShowDialog()

            If Frm.ItemSearchNo.Trim = "" Then
                CmbItemNo.Focus()
            Else
                ' Unlike the alternatives menu, this menu does not refill the unit or warehouse
                ' lists; it only copies the dialog's values.
                CmbItemNo.Text = Frm.ItemSearchNo
                CmbItemName.Text = Frm.ItemSearchName
                WareID = Frm.WareSearchNo
                TxtTaxPerItem.Text = Val(Frm.ItemTax) * Val(ProTax)
                CmbUnitName.Focus()
                CmbBatchNo.SelectedValue = Frm.BacthSearchNo
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
