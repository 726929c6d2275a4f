' Opens item reports from this form and handles small input events. Each of three report buttons
' requires a non-blank item number, then opens its own child window in the same MDI parent and
' passes it that number through GetItem before showing it. Enter-key handlers move focus along a
' fixed field order. The alternate-invoice grid renumbers its SS column whenever rows are added.
' The favourite checkbox switches the bookmark picture, and the colour and size choices build a
' batch number when SerialBatchNo is "True".
Imports Classes.ClsMain.Types
Imports Classes.ClsMain.Temp
Imports Classes.ClsMain.Data
Imports System.Data.SqlClient
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    Private Sub PriceSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PriceSales.Click
        ' Blank or whitespace-only item numbers open nothing, but the check trims and GetItem
        ' receives the untrimmed text.
        If TxtItemNo.Text.Trim <> "" Then
            ' Setting MdiParent before Show makes the report open inside the same MDI container as
            ' this form instead of as a separate top-level window.
            Dim F As New PointOfSales.FrmPriceSalesItems : F.GetItem(TxtItemNo.Text) : F.MdiParent = Me.MdiParent : F.Show()

        End If


    End Sub

    'حركات ده لاصناف
    Private Sub BtnItemMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnItemMult.Click
        If TxtItemNo.Text.Trim <> "" Then
            Dim F As New Inventory_Stocks.FrmAllMovementItems : F.GetItem(TxtItemNo.Text) : F.MdiParent = Me.MdiParent : F.Show()

        End If

    End Sub
    Private Sub BtnProfitItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnProfitItem.Click
        If TxtItemNo.Text.Trim <> "" Then
            Dim F As New Inventory_Stocks.FrmProfitItems : F.GetItem(TxtItemNo.Text) : F.MdiParent = Me.MdiParent : F.Show()

        End If
    End Sub

    Private Sub DUDayNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DUDayNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter here moves focus on to BtnAddWare. DtExpireData also sends Enter to this
                ' field, so the keyboard path runs from the expiry date to the day count to the
                ' add button.
                BtnAddWare.Focus()
        End Select
    End Sub

    Private Sub BtnRepetItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRepetItem.Click
        If TxtItemNo.Text.Trim <> "" Then
            ' The copy runs only when an item number is present.
            BTNADDRECORDCOPY()
        End If
    End Sub

    Private Sub DGVINVOICEALTER_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICEALTER.RowsAdded
        Try
            ' Every time rows are added, numbering restarts at 1 and every row is rewritten. For
            ' example, adding two rows to a grid of three numbers them 1 to 5. The placeholder new
            ' row is skipped, so it gets no number, and any exception is discarded.
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICEALTER.Rows
                If (Not row.IsNewRow) Then
                    row.Cells("SS").Value = i
                    i = i + 1
                End If
            Next row
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtItemNameArb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtItemNameArb.TextChanged

    End Sub

    Private Sub CmbNotes_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNotes.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitName.Focus()
        End Select
    End Sub

    Private Sub CmbNotes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNotes.SelectedIndexChanged

    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try

        Catch ex As Exception
            ' The Try block is empty, so the handler does nothing. Because a handler exists, the
            ' grid does not show its default data-error dialog.
            ex.ToString()
        End Try
    End Sub

    Private Sub DtExpireData_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtExpireData.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DUDayNo.Focus()
        End Select
    End Sub

    Private Sub ChFav_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChFav.CheckedChanged
        Try
            ' The picture follows the checkbox: it is enabled with the coloured bookmark icon when
            ' checked, and disabled with the silver icon when unchecked.
            If ChFav.Checked = True Then
                PBFav.Enabled = True
                PBFav.Image = My.Resources.Resources.Actions_bookmark_icon
            Else
                PBFav.Enabled = False
                PBFav.Image = My.Resources.Resources.Action_bookmark_silver_icon
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtCostOpen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCostOpen.TextChanged

    End Sub

    Private Sub TxtUBarcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUBarcode.TextChanged

    End Sub

    ''' <summary>
    ''' One handler serves both combos, so a change in either one rebuilds the number.
    ''' </summary>
    Private Sub CmbSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSize.SelectedIndexChanged, _
        CmbColor.SelectedIndexChanged
        If SerialBatchNo = "True" Then
            ' Both combos must hold a selected value other than "0". Otherwise TxtNotesNo keeps
            ' its previous text.
            If CmbColor.SelectedValue <> "0" And CmbSize.SelectedValue <> "0" Then
                ' The number is the item number followed by what GetEnter6 returns for the colour
                ' (passed "18") and then for the size (passed "19"). If those return "R" and "L",
                ' item "100" gives "100RL".
                TxtNotesNo.Text = TxtItemNo.Text & Clsmain.GetEnter6("MainData", "MDCodeID", "MFrmValue", "18", "MDCode", CmbColor.SelectedValue) & Clsmain.GetEnter6("MainData", "MDCodeID", "MFrmValue", "19", "MDCode", CmbSize.SelectedValue)
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
