' Collects filter criteria and offer values, then turns every matching item of the current branch
' into a row shaped like an invoice detail and loads those rows into the shared TbAddItems table
' for the caller. The caller sets Ty before showing the form. Ty decides which of quantity, bonus,
' discount and price can be edited, and whether each row's price comes from TxtPrice or from
' PriceSales less a percentage discount. The second tab lists invoices with FrmValue 21 for a
' chosen branch, and a click there records InID and BrID. Closing through Exit or Escape clears
' TbAddItems, so the caller gets rows only from a successful search.
Imports System.Data.SqlClient

Imports Purchases
Imports Classes
Public Class FrmItemsSpecialOffers
    ''' <summary>
    ''' Shared helper used to fill the combos, look up message texts by key and expand group trees
    ''' into code lists.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the invoice list of the second tab. It is cleared before each refill so rows from
    ''' earlier branches do not pile up.
    ''' </summary>
    Dim Tb As New DataTable
    ''' <summary>
    ''' Ad and cmd are replaced on every query. Only Fill is ever called on the adapter.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' BrID and InID are set by a click on the invoice grid and blanked when the branch changes, so
    ''' the caller sees a pair from the same branch.
    ''' </summary>
    Public BrID As String = ""
    Public InID As String = ""
    ''' <summary>
    ''' Mode chosen by the caller: 0, 1 or 2, compared numerically in Load, Shown, ValidationsData
    ''' and FillGridSearch.
    ''' </summary>
    Public Ty As String = ""


#Region "Events"
    ''' <summary>
    ''' Mirrors the layout for English, loads the combos, resets the three fixed-list combos to
    ''' their first entry, then locks inputs by Ty. A Ty outside 0 to 2 leaves the designer's
    ''' enabled states as they are.
    ''' </summary>
    Private Sub FrmItemsSpecialOffers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Arabic is the designer layout, so only en-Us needs mirroring.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If


        FillComboBoxes()
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        CmbOrder.SelectedIndex = 0

        ' Ty 0 fixes quantity 1 and bonus 0 and leaves only the discount open. Ty 1 also opens
        ' quantity and bonus. Ty 2 locks all four, so rows take whatever TxtQty, TxtQtyBouns and
        ' TxtPrice already hold.
        If Ty = 0 Then
            TxtQty.Text = 1
            TxtQtyBouns.Text = 0
            TxtQty.Enabled = False
            TxtQtyBouns.Enabled = False
            TxtPrice.Enabled = False
        ElseIf Ty = 1 Then
            TxtQty.Enabled = True
            TxtQtyBouns.Enabled = True
            TxtPrice.Enabled = False
        ElseIf Ty = 2 Then
            TxtQty.Enabled = False
            TxtQtyBouns.Enabled = False
            TxtDiscount.Enabled = False
            TxtPrice.Enabled = False

        End If

    End Sub
    ''' <summary>
    ''' Each lookup combo is loaded from MainData by its MFrmValue category and set to value 0.
    ''' FillGridSearch reads value 0 (or "0") as "no filter".
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim TbGroups As New DataSet
        Dim TbCompany As DataSet
        Dim TbBranchsAndwarehouse As DataSet
        Dim TbClassName As DataSet
        Dim TbModelName As DataSet
        Dim TbWarehouse As DataSet
        Dim SqlString As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, TbGroups, SqlString, "1")
        CmbGroups.SelectedValue = 0
        TbCompany = New DataSet
        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, TbCompany, SqlString, "1")
        CmbCompany.SelectedValue = 0
        TbBranchsAndwarehouse = New DataSet
        SqlString = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, TbBranchsAndwarehouse, SqlString, "4")
        CmbBranchName.SelectedValue = 0
        TbClassName = New DataSet
        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, TbGroups, SqlString, "1")
        CmbClass.SelectedValue = 0
        TbModelName = New DataSet
        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, TbGroups, SqlString, "1")
        CmbModelName.SelectedValue = 0
        TbWarehouse = New DataSet
        ' Only warehouses related to the current BranchID are offered, matching the BranchID
        ' condition of the item search.
        SqlString = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Clsmain.filldataset(CmbWarehouse, TbWarehouse, SqlString, "1")
        CmbWarehouse.SelectedValue = 0
        ' A POS-bound warehouse is forced and locked, so every search is restricted to it.
        If Not WarehousePosID = "0" Then
            CmbWarehouse.SelectedValue = WarehousePosID
            CmbWarehouse.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors controls that sit on a TabPage nested one level inside a top-level control: new Left
    ''' = page width − (Left + Width). On a 600-wide page, a control at Left 50 and Width 100 moves
    ''' to Left 450. Controls at other depths are not moved.
    ''' </summary>
    Public Sub flipflop()
        Dim c As Control, tpage As Control, c1 As Control
        For Each c In Me.Controls
            For Each tpage In c.Controls
                If TypeOf tpage Is TabPage Then
                    For Each c1 In tpage.Controls
                        c1.Location = New Point(Val(tpage.Width - (c1.Left + c1.Width)), c1.Top)
                    Next
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Renumbers the S column 1, 2, 3… on every add, skipping the placeholder new row. This stays
    ''' consecutive after binding or refilling Tb. Errors are swallowed.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim i As Integer = 1
            For Each dr As DataGridViewRow In DataGridView1.Rows
                If Not dr.IsNewRow Then
                    dr.Cells("S").Value = i
                    i = i + 1
                End If
            Next

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Requires a positive quantity and a bonus strictly below it. Quantity 5 with bonus 5 is
    ''' rejected, while 5 with 4 passes. Val turns non-numeric text into 0, so empty quantity fails.
    ''' The Ty 0 defaults (1 and 0) always pass.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        ValidationsData = True
        If Val(TxtQty.Text) > 0 Then
            If Val(TxtQty.Text) <= Val(TxtQtyBouns.Text) Then
                MessageBox.Show(Clsmain.GetMsg("FreeQty"), Clsmain.GetMsg("HeaderRepN"))
                TxtQty.Focus()
                ValidationsData = False
                Exit Function
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' The price check runs only in mode 2 while TxtPrice is enabled. Load disables it in that
        ' mode, so the check stays dormant unless something else enables the box.
        If Ty = 2 Then
            If TxtPrice.Enabled = True Then
                If Val(TxtPrice.Text) <= 0 Then
                    MessageBox.Show(Clsmain.GetMsg("SelectPrice"), Clsmain.GetMsg("HeaderRepN"))
                    TxtPrice.Focus()
                    ValidationsData = False
                    Exit Function
                End If
            Else

            End If
        Else

        End If


    End Function
    ''' <summary>
    ''' Tab 0 validates, builds the WHERE tail in Strall, fills TbAddItems and closes. Tab 1 just
    ''' closes, handing InID and BrID back without touching TbAddItems.
    ''' </summary>
    Private Sub FillGridSearch()
        Try
            Dim Strall As String = ""
            Dim CodeGroup As String
            Dim CodeGroup1 As String
            If TabControl1.SelectedIndex = 0 Then
                If ValidationsData() Then
                    ' The chosen group is expanded by LoadTreeGroup into a code list placed inside
                    ' IN (...), so items in its subgroups match too. Company below works the same
                    ' way with category 6.
                    If CmbGroups.SelectedValue = "0" Then
                    Else
                        CodeGroup = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                        Strall += " And MDCodeGroup  in (" & CodeGroup & ") "
                    End If
                    If CmbCompany.SelectedValue = "0" Then
                    Else
                        CodeGroup1 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                        Strall += " And MDCodeGroup1  in (" & CodeGroup1 & ") "
                    End If
                    ' Index 0 means any type. Index n maps to TypeItems = n − 1, so index 2
                    ' filters TypeItems = 1.
                    If CmbType.SelectedIndex = 0 Then
                    Else
                        Strall += "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
                    End If
                    ' Warehouse, class and model filters compare the selected code directly, with
                    ' 0 meaning no filter.
                    If CmbWarehouse.SelectedValue = 0 Then
                    Else
                        Strall += "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
                    End If
                    If CmbClass.SelectedValue = 0 Then
                    Else
                        Strall += "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
                    End If
                    If CmbModelName.SelectedValue = 0 Then
                    Else
                        Strall += "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
                    End If
                    ' Status index 1 filters StatsItems = 0 and index 2 filters StatsItems = 1.
                    ' Index 0 adds nothing.
                    If CmbStats.SelectedIndex = 1 Then
                        Strall += "  And StatsItems = 0"
                    ElseIf CmbStats.SelectedIndex = 2 Then
                        Strall += "  And StatsItems = 1"
                    End If
                    ' ORDER BY must be appended after every filter because Strall is pasted after
                    ' the WHERE condition as one piece. With a language other than the two handled
                    ' and a name order chosen, no ORDER BY is added.
                    If CmbOrder.SelectedIndex = 0 Then
                        Strall += " Order By ItemID"
                    Else
                        If currentLanguage = "ar-Sa" Then
                            Strall += " Order By ItemName"
                        ElseIf currentLanguage = "en-Us" Then
                            Strall += " Order By ItemNameEng"
                        End If

                    End If
                    ' Every row carries the typed quantity and bonus as constants, QuantityFull 1,
                    ' TotalDetails 0, and PriceAverage as both cost and other price. Ty 2 uses the
                    ' typed price as price and net with no discount.
                    If Ty = 2 Then
                        Ad = New SqlDataAdapter("Select 0 as ID,0 as InvoiceCode,ItemID,ItemName,UnitID,WareHouseID," & Val(TxtQty.Text) & " as Quantity," & Val(TxtQtyBouns.Text) & " as QuantityBouns,1 as QuantityFull," & Val(TxtPrice.Text) & " as price,0 as TotalDetails ,0 as DiscountDetails," & Val(TxtPrice.Text) & "  as NetDetails,  PriceAverage as CostPrice,PriceAverage as OtherPrice, BatchNo from dbo.ViewIndexOfItems where  BranchID=" & BranchID & "  " & Strall & "", SqlConstring)
                    Else
                        Ad = New SqlDataAdapter("Select 0 as ID,0 as InvoiceCode,ItemID,ItemName,UnitID,WareHouseID," & Val(TxtQty.Text) & " as Quantity," & Val(TxtQtyBouns.Text) & " as QuantityBouns,1 as QuantityFull,isnull(PriceSales,0) as price,0 as TotalDetails ,(" & Val(TxtDiscount.Text) & "*PriceSales)*(0.01)  as DiscountDetails,isnull(PriceSales,0)-(" & Val(TxtDiscount.Text) & "*PriceSales)*(0.01)   as NetDetails,  PriceAverage as CostPrice,PriceAverage as OtherPrice, BatchNo from dbo.ViewIndexOfItems where  BranchID=" & BranchID & "  " & Strall & "", SqlConstring)
                    End If

                    cmd = New SqlCommandBuilder(Ad)
                    ' TbAddItems is cleared first so it holds only this search's rows, and the
                    ' form closes right after the fill. Any exception skips the close and shows its
                    ' message, leaving the form open.
                    TbAddItems.Clear()
                    Ad.Fill(TbAddItems)
                    Me.Close()
                End If
            ElseIf TabControl1.SelectedIndex = 1 Then
                ' The invoice tab needs no query here. Its selection is already held in InID and
                ' BrID.
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    ''' <summary>
    ''' Lists invoices with FrmValue 21 in the current FinancialID, optionally for one branch ("0"
    ''' means all), and binds them to the grid. Binding raises RowsAdded, which numbers the rows.
    ''' </summary>
    Private Sub FillGridSpiecial()
        Try
            Dim Str As String = ""
            If CmbBranchName.SelectedValue = "0" Then
            Else
                Str = Str & "  And BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            ' FinancialID and the branch code are concatenated into the SQL text as they stand.
            Ad = New SqlDataAdapter("Select InvoiceCode,InvoiceID,DateGr,DateEnd from AllInvoices where  FinancialID=" & FinancialID & " and FrmValue=21 " & Str & "", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)
            DataGridView1.DataSource = Tb
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    ''' <summary>
    ''' Clearing before closing leaves the caller with no rows from an abandoned search.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        TbAddItems.Clear()
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 runs the same search as the Show button from any control. Escape behaves like Exit. The
    ''' function returns False, so the key still reaches normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            FillGridSearch()
        End If
        If keyData = Keys.Escape Then
            TbAddItems.Clear()
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Lets only digits (48–57), '.' (46) and backspace (8) through, and swallows every other typed
    ''' character. Text can still hold several dots. Val then reads only the leading number, so
    ''' "1.2.3" counts as 1.2.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscount.KeyPress, TxtQtyBouns.KeyPress, TxtQty.KeyPress, TxtPrice.KeyPress
        If (Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57) Then Exit Sub
        If (Asc(e.KeyChar) = 46) Or (Asc(e.KeyChar) = 8) Then Exit Sub
        e.Handled = True
    End Sub
    ''' <summary>
    ''' The Enter chain runs Qty → Bonus → Discount → Order → Show. Each KeyUp handler moves focus
    ''' one step.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                TxtQtyBouns.Focus()
            Case Else
        End Select
    End Sub
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub TxtDiscount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscount.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                CmbOrder.Focus()
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' A discount above 100 is reset to 0, so "150" becomes 0. Setting Text raises this event
    ''' again, but 0 passes.
    ''' </summary>
    Private Sub TxtDiscount_TextChanged(ByVal sender As system.object, ByVal e As system.eventargs) Handles TxtDiscount.TextChanged
        If Val(TxtDiscount.Text) > 100 Then
            TxtDiscount.Text = 0
        End If
    End Sub
    Private Sub CmbBranchName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires on user choice only, so the programmatic SelectedValue set in
    ''' FillComboBoxes does not trigger an invoice load. The old invoice pick is dropped first.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        InID = ""
        BrID = ""
        FillGridSpiecial()
    End Sub
    ''' <summary>
    ''' Records the clicked invoice's code together with the branch currently selected, which the
    ''' caller reads after tab 1 closes the form.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        InID = DataGridView1.CurrentRow.Cells("InvoiceCode").Value.ToString
        BrID = CmbBranchName.SelectedValue
    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    ''' <summary>
    ''' In mode 0, quantity is disabled, so focus starts at the discount. The other modes start at
    ''' the quantity.
    ''' </summary>
    Private Sub FrmItemsSpecialOffers_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Ty = 0 Then
            TxtDiscount.Focus()
        Else
            TxtQty.Focus()
        End If
    End Sub
    ''' <summary>
    ''' F7 reloads the companies from category 6, leaving out any code that appears as another
    ''' entry's PerNo, and restores the previous choice. It then opens the shared search dialog with
    ''' Frm "30". A returned NOR other than "0" becomes the selection. Errors are skipped by On
    ''' Error Resume Next.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Dim WHAReLatedForm As BasicData.FrmSearchData
        Select Case e.KeyCode
            ' Enter continues the filter chain: Company → Groups → Class → Model → Type → Stats →
            ' Warehouse.
            Case Keys.Enter
                CmbGroups.Focus()
            Case Keys.F7
                Dim GroupID As Integer = CmbCompany.SelectedValue
                Dim SqlString As String = ""
                Dim TbGroups As New DataSet
                SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6 and MDCode Not In (Select PerNo from MainData where MFrmValue=6)"
                Clsmain.filldataset(CmbCompany, TbGroups, SqlString, "2")
                CmbCompany.SelectedValue = GroupID
                WHAReLatedForm = New BasicData.FrmSearchData()
                WHAReLatedForm.Frm = "30"
                WHAReLatedForm.ShowDialog()
                If Not WHAReLatedForm.NOR = "0" Then
                    CmbCompany.SelectedValue = WHAReLatedForm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Same F7 pattern for models: full category 15 reload, search dialog with Frm "12".
    ''' </summary>
    Private Sub CmbModelName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Dim WHAReLatedForm As BasicData.FrmSearchData
        Select Case e.KeyCode
            Case Keys.Enter
                CmbType.Focus()
            Case Keys.F7
                Dim GroupID As Integer = CmbModelName.SelectedValue
                Dim SqlString As String = ""
                Dim TbGroups As New DataSet
                SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
                Clsmain.filldataset(CmbModelName, TbGroups, SqlString, "2")
                CmbModelName.SelectedValue = GroupID
                WHAReLatedForm = New BasicData.FrmSearchData()
                WHAReLatedForm.Frm = "12"
                WHAReLatedForm.ShowDialog()
                If Not WHAReLatedForm.NOR = "0" Then
                    CmbModelName.SelectedValue = WHAReLatedForm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbModelName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbModelName.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Same F7 pattern for classes: full category 17 reload, search dialog with Frm "11".
    ''' </summary>
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Dim WHAReLatedForm As BasicData.FrmSearchData
        Select Case e.KeyCode
            Case Keys.Enter
                CmbModelName.Focus()
            Case Keys.F7
                Dim GroupID As Integer = CmbClass.SelectedValue
                Dim SqlString As String = ""
                Dim TbGroups As New DataSet
                SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
                Clsmain.filldataset(CmbClass, TbGroups, SqlString, "2")
                CmbClass.SelectedValue = GroupID
                WHAReLatedForm = New BasicData.FrmSearchData()
                WHAReLatedForm.Frm = "11"
                WHAReLatedForm.ShowDialog()
                If Not WHAReLatedForm.NOR = "0" Then
                    CmbClass.SelectedValue = WHAReLatedForm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbClass.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Same F7 pattern for groups: category 2 minus codes used as PerNo, search dialog with Frm
    ''' "31".
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Dim GroupsWareHouse As BasicData.FrmSearchData
        Select Case e.KeyCode
            Case Keys.Enter
                CmbClass.Focus()
            Case Keys.F7
                Dim GroupID As Integer = CmbGroups.SelectedValue
                Dim SqlString As String = ""
                Dim TbGroups As New DataSet
                SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2 and MDCode Not In (Select PerNo from MainData where MFrmValue=2)"
                Clsmain.filldataset(CmbGroups, TbGroups, SqlString, "2")
                CmbGroups.SelectedValue = GroupID
                GroupsWareHouse = New BasicData.FrmSearchData()
                GroupsWareHouse.Frm = "31"
                GroupsWareHouse.ShowDialog()
                If Not GroupsWareHouse.NOR = "0" Then
                    CmbGroups.SelectedValue = GroupsWareHouse.NOR
                End If
        End Select
    End Sub
    Private Sub CmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGroups.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Enter moves from status to warehouse.
    ''' </summary>
    Private Sub CmbStats_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbStats.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbWarehouse.Focus()
            Case Else

        End Select
    End Sub
    Private Sub CmbStats_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbStats.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Enter moves from type to status.
    ''' </summary>
    Private Sub CmbType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbType.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbStats.Focus()
            Case Else

        End Select
    End Sub
    Private Sub CmbType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbType.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Enter jumps to quantity when it is editable (mode 1). Otherwise it goes to the discount,
    ''' skipping disabled boxes.
    ''' </summary>
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                If TxtQty.Enabled = True Then
                    TxtQty.Focus()
                Else
                    TxtDiscount.Focus()
                End If
            Case Else
        End Select
    End Sub
    Private Sub CmbWarehouse_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehouse.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Focus lands on Show, so the next Enter presses it and runs the search.
    ''' </summary>
    Private Sub CmbOrder_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbOrder.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                BtnShow.Focus()
            Case Else
        End Select
    End Sub
    Private Sub CmbOrder_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbOrder.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Enter moves from bonus to discount.
    ''' </summary>
    Private Sub TxtQtyBouns_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQtyBouns.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                TxtDiscount.Focus()
            Case Else
        End Select
    End Sub
    Private Sub TxtQtyBouns_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQtyBouns.TextChanged

    End Sub
#End Region

End Class
