' These handlers serve the purchase invoice form's context menu and unit summary. Most menu items
' only forward to transfer, archive and price routines defined elsewhere in the form. The image
' viewer opens for an item taken either from the item combo box or from the selected invoice row,
' depending on whether the save button is enabled. FillGridUnit reads unit codes from MainData and
' calls SumUnit once per code to total the grid's quantities, then writes the non-zero totals into
' LblQtyUnit.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripMenuItem12_Click(ByVal sender As Object, _
   ByVal e As EventArgs) Handles ToolStripMenuItem12.Click

        ' While the save button is enabled, the item comes from the entry combo box; otherwise it
        ' comes from the grid's current row.
        If BtnSave.Enabled = True Then
            If CmbItemNo.Text.Trim <> "" Then
                Dim FRM As New BasicData.FrmImageItems
                FRM.GETITEMSNO((CmbItemNo.Text))
                FRM.Show()
            End If
        Else
            ' The row count check keeps the viewer closed when the grid has no rows to read an
            ' ItemID from.
            If DGVINVOICE.Rows.Count > 0 Then
                Dim FRM As New BasicData.FrmImageItems
                FRM.GETITEMSNO(DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString)
                FRM.Show()
            End If
        End If

    End Sub

    Private Sub ToolStripMenuItem13_Click(ByVal sender As Object, _
        ByVal e As EventArgs) Handles ToolStripMenuItem13.Click
        BTNARCHIVERECORED()
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As Object, _
        ByVal e As EventArgs) Handles ToolStripMenuItem14.Click
        TrasferToQuotation()
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As Object, _
    ByVal e As EventArgs) Handles ToolStripMenuItem15.Click
        TrasferToSales()
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As Object, _
        ByVal e As EventArgs) Handles ToolStripMenuItem16.Click
        TrasferToOutStock()
    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As Object, _
        ByVal e As EventArgs) Handles ToolStripMenuItem17.Click
        TrasferToBranch()
    End Sub


    Private Sub ToolStripMenuItem18_Click(ByVal sender As Object, _
        ByVal e As EventArgs) Handles ToolStripMenuItem18.Click
        EditPriceItems()
    End Sub
   
    Private Sub BtnBrowseGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        ' The browse button reuses the label's click handler, so both controls act the same.
        Call LblGaidNo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Sums Quantity plus QuantityBouns over the rows whose UnitID equals ID. For example, rows (5,
    ''' 1) and (2, 0) give 8. A blank, null or non-numeric cell counts as 0. An exception ends the
    ''' loop, and the total so far is returned.
    ''' </summary>
    Function SumUnit(ByVal ID As String)
        Try
            SumUnit = 0
            Dim DGVR As DataGridViewRow
            For Each DGVR In DGVINVOICE.Rows
                ' The null check comes first because AndAlso then skips comparing a DBNull UnitID
                ' with ID.
                If Not IsDBNull(DGVR.Cells("UnitID").Value) AndAlso DGVR.Cells("UnitID").Value = ID Then
                    ' Val is applied to the running total because the function has no declared
                    ' return type.
                    SumUnit = Clsmain.CellQty(DGVR.Cells("Quantity").Value) + Clsmain.CellQty(DGVR.Cells("QuantityBouns").Value) + Val(SumUnit)
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    Private Sub FillGridUnit()
        Try
            Dim COMBO As SqlDataAdapter
            Dim Dt As New DataTable
            Dim COMMANDB As SqlCommandBuilder
            Dim STR As String = ""
            Dim Qty As String = ""
            ' MDCode values from these rows are the codes SumUnit matches against each grid row's
            ' UnitID.
            COMBO = New SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            COMMANDB = New SqlCommandBuilder(COMBO)
            Dt.Clear()
            COMBO.Fill(Dt)
            For I = 0 To Dt.Rows.Count - 1
                Qty = SumUnit(Dt.Rows(I)("MDCode").ToString)
                ' Units whose total is zero are left out of the label.
                If Val(Qty) > 0 Then
                    If STR = "" Then
                        STR = Qty & " " & Dt.Rows(I)("MName").ToString
                    Else
                        ' Each new unit is put in front of the earlier ones. For example, unit A
                        ' with 3 and then unit B with 2 give "2 B" above "3 A".
                        STR = Qty & " " & Dt.Rows(I)("MName").ToString & vbNewLine & STR
                    End If
                    
                End If
            Next I
            LblQtyUnit.Text = STR
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Label7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.MouseHover
        ' The tooltip shows the with-tax and without-tax totals from TxtVat1 and TxtVat0, each
        ' after its message text.
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & TxtVat1.Text & vbNewLine & Clsmain.GetMsg("NotWithTax") & TxtVat0.Text, Label7)
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

End Class
