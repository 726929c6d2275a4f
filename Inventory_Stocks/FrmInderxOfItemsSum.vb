' Builds a per-item stock summary grid from the ViewItems or ViewIndexOfItems SQL views, filtered
' by the form's combo boxes, and can print it as a report. Load fills the lookup combos and sets
' their default choices. Shown then reads the user's permission string for the selected branch,
' which enables the buttons and sets CostHide. FillGridSearch builds and runs one grouped query
' into the shared DataSet Tb. It then reshapes that data in order: unit split, separator and total
' rows, optional zeroing, and a move to the last row. CellFormatting and BTNPRINTED both read
' CostHide and the chosen price column to decide whether cost figures are masked.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports System.Windows.Forms.Keys
Public Class FrmInderxOfItemsSum

    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single "ViewIndexOfItems" table that FillGridSearch fills, the grid binds to,
    ''' ADDTotal, ZeroQty and GetQuantityUnit rewrite in place, and BTNPRINTED hands to the report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Starts True, so nothing is masked until SetThisFormPermissions replaces it with the result
    ''' of the CostOfPriceIvoices permission check when the form is shown; masking happens only
    ''' while it is False.
    ''' </summary>
    Dim CostHide As Boolean = True
    Private Sub FrmInderxOfItemsSum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FillComboBoxes()
        ' Defaults: order by item name (index 1), all types, states, balances and tax states
        ' (index 0), and the PriceAverage column (index 2).
        CmbOrder.SelectedIndex = 1
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        CmbQtyBalance.SelectedIndex = 0
        CmbPrice.SelectedIndex = 2
        CmbVan.SelectedIndex = 0

    End Sub
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus


        ' Switches the keyboard layout to match the UI language so names can be typed directly;
        ' any other language value leaves the layout unchanged.
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If

    End Sub
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemToNo.GotFocus, CmbItemFromNo.GotFocus

        Try
            SetKeyboardLanguage("en")


        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the shared search dialog in mode "4" and copies the chosen item number
    ''' back, even when nothing was picked; On Error Resume Next hides any failure.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchDataFrom As New FrmSearchData
                SearchDataFrom.Frm = "4"
                SearchDataFrom.ShowDialog()
                CmbItemFromNo.Text = SearchDataFrom.NOR

        End Select

    End Sub
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchDataTo As New FrmSearchData
                SearchDataTo.Frm = "4"
                SearchDataTo.ShowDialog()
                CmbItemToNo.Text = SearchDataTo.NOR

        End Select

    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "4"
                SearchData.ShowDialog()
                CmbItemName.Text = SearchData.NAMER

        End Select

    End Sub
    
    ''' <summary>
    ''' Lookup combos use Ctrl to open the search dialog in a per-list mode ("10" to "16"); a
    ''' returned NOR of "0" is treated as no choice, so the current selection stays.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "10"
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbGroups.SelectedValue = SearchData.NOR
                End If
              
        End Select

    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "11"
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbClass.SelectedValue = SearchData.NOR
                End If

        End Select
    End Sub
    Private Sub CmbModelName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "12"
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbModelName.SelectedValue = SearchData.NOR
                End If

        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "13"
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbCompany.SelectedValue = SearchData.NOR
                End If

        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "14"
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = SearchData.NOR
                End If

        End Select
    End Sub
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "16"
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbBranchName.SelectedValue = SearchData.NOR
                End If

        End Select
    End Sub
   
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "15"
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbUnit.SelectedValue = SearchData.NOR
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Runs for every cell painted, so the Lavender back colour on the Total cell of the row is
    ''' reapplied each time. Masking covers only the cost-type price choices (1 PriceCost, 2
    ''' PriceAverage, 5 UnitPriceCostOpen) while CostHide is False. Each masked value is replaced by
    ''' one asterisk per character, so 1234.5 shows as "******".
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        DGVINVOICE(DGVINVOICE.Columns("Total").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender
        If CmbPrice.SelectedIndex = 1 Or CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 5 Then
            If Not CostHide Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceAverage") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Total") Then
                    If Not e.Value Is Nothing Then
                        e.Value = New String("*"c, e.Value.ToString.Length)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' One DataSet is reused for every lookup, each loaded from MainData or BranchsAndWarehouse by
    ''' a category filter. Every combo except the branch is then set to 0, the value FillGridSearch
    ''' reads as no filter.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Ds As New DataSet
        Dim sqlSTR As String
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        sqlSTR = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnit, Ds, sqlSTR, "1")
        CmbUnit.SelectedValue = 0
        sqlSTR = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Ds, sqlSTR, "1")
        CmbGroups.SelectedValue = 0
        sqlSTR = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Ds, sqlSTR, "1")
        CmbClass.SelectedValue = 0
        sqlSTR = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, Ds, sqlSTR, "1")
        CmbModelName.SelectedValue = 0
        sqlSTR = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouse, Ds, sqlSTR, "1")
        CmbWarehouse.SelectedValue = 0
        sqlSTR = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, Ds, sqlSTR, "1")
        ' The branch defaults to the logged-in BranchID, and Shown then uses this selected value
        ' to load the permission string, so this assignment must run before Shown.
        CmbBranchName.SelectedValue = CInt(BranchID)
        sqlSTR = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Ds, sqlSTR, "1")
        CmbCompany.SelectedValue = 0
    End Sub
    Private Sub SetThisFormPermissions()
        Dim Securities As New ClsPermissions

        ' Each control is enabled only if the permission string grants the matching permission
        ' number; F7 and F4 in ProcessCmdKey check these same Enabled flags.
        CmbBranchName.Enabled = Securities.HasPermission(PermissionString, 403)
        BtnShow.Enabled = Securities.HasPermission(PermissionString, 236)
        BtnPrint.Enabled = Securities.HasPermission(PermissionString, 237)
        CostHide = Securities.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices)
    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        Try
            ' Separator and total rows carry no ItemID, so CStr fails on them and the empty Catch
            ' means double-clicking such a row opens nothing.
            ItemNo = CStr(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
            Dim FindAccounts As New FrmItems
            FindAccounts.MdiParent = Me.MdiParent
            FindAccounts.GetItemNo(ItemNo)
            FindAccounts.Show()


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Finds the row whose WareHouse text equals the localised total label and gives four numeric
    ''' cells a format made only of "=" characters. A custom numeric format with no digit
    ''' placeholders prints its characters literally, so those cells show the equals run instead of
    ''' the number. The styled cells are always in row Rows.Count - 2, whichever row matched.
    ''' </summary>
    Sub FormDG()

        For Each RowRS As DataGridViewRow In DGVINVOICE.Rows
            If Not RowRS.IsNewRow Then
                If RowRS.Cells("WareHouse").Value = Clsmain.GetMsg("TotalN") Then
                    DGVINVOICE(DGVINVOICE.Columns("QuantityIn").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "=========="
                    DGVINVOICE(DGVINVOICE.Columns("QuantityAv").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "=========="
                    DGVINVOICE(DGVINVOICE.Columns("Total").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                    DGVINVOICE(DGVINVOICE.Columns("PriceCost").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "=========="
                End If
            End If
        Next RowRS
    End Sub
    ''' <summary>
    ''' Runs after ADDTotal, so the loops also reach the separator and total rows: when ChPrintQty
    ''' is ticked, quantity and Total are zeroed everywhere, including the computed totals.
    ''' ChPrintPrice zeroes price and Total the same way.
    ''' </summary>
    Function ZeroQty()

        Dim i As Integer
        If ChPrintQty.Checked = True Then
            For i = 0 To Tb.Tables("ViewIndexOfItems").Rows.Count - 1
                Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") = 0
                Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = 0
            Next
        End If
        If ChPrintPrice.Checked = True Then
            For i = 0 To Tb.Tables("ViewIndexOfItems").Rows.Count - 1
                Tb.Tables("ViewIndexOfItems").Rows(i)("PriceAverage") = 0
                Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = 0
            Next
        End If


    End Function
    ''' <summary>
    ''' DataTable.Compute ignores null cells and returns DBNull on an empty table, which ToString
    ''' and Val turn into 0. Any error, such as an unknown column name, also yields 0; the result is
    ''' rounded to 2 places, e.g. 10.456 + 2 gives 12.46.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewIndexOfItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try

    End Function
    ''' <summary>
    ''' Appends a separator row of "=" strings and zeros, then a total row labelled by the localised
    ''' "TotalN" message. The sums are computed after the separator is added, but its zeros leave
    ''' them unchanged. PriceAverage is not totalled, and any error is swallowed, so the grid may
    ''' then end without totals.
    ''' </summary>
    Private Sub ADDTotal()
        Try


            Dim NRow As DataRow
            NRow = Tb.Tables("ViewIndexOfItems").NewRow

            NRow("WareHouse") = "========="
            NRow("Groups") = "======="
            NRow("ItemName") = "================"
            NRow("Units") = "======"
            NRow("QuantityIn") = 0
            NRow("QuantityAv") = 0
            NRow("Total") = 0
            NRow("PriceAverage") = 0

            Tb.Tables("ViewIndexOfItems").Rows.Add(NRow)

            NRow = Tb.Tables("ViewIndexOfItems").NewRow
            NRow("WareHouse") = Clsmain.GetMsg("TotalN")
            NRow("QuantityAv") = SumTotal("QuantityAv")
            NRow("QuantityIn") = SumTotal("QuantityIn")
            NRow("Total") = SumTotal("Total")

            Tb.Tables("ViewIndexOfItems").Rows.Add(NRow)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The wait form is shown and DoEvents lets it paint before the blocking query starts; it is
    ''' closed after the Try, so it closes even when the query fails.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FP As New FrmPleaseWait
        FP.Show()
        Application.DoEvents()
        Try
            Dim PriceCol As String = ""
            Dim Order As String = ""
            Dim Where As String = ""
            Dim Groupval As String = ""
            Dim Having As String = ""
            Dim NoU As String = ""

            ' Each filter appends an " And ..." clause to Where, which is later placed after the
            ' fixed condition BranchID <> '', so every clause needs its leading And.
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' Group and company selections are expanded by LoadTreeGroup into a list for the
                ' IN clause, so a parent choice also matches items under it.
                Groupval = (Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2))
                Where = Where & " And MDCodeGroup  in (" & Groupval & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Groupval = (Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6))
                Where = Where & " And MDCodeGroup1  in (" & Groupval & ") "
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                Where = Where & "  And BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                Where = Where & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then
            Else
                Where = Where & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If

            ' Both bounds give a BETWEEN range; a single filled bound is matched exactly, e.g.
            ' only "To" = 50 gives ItemID = 50.
            If Not CmbItemFromNo.Text.Trim = "" And Not CmbItemToNo.Text.Trim = "" Then
                Where = Where & " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf Not CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim = "" Then
                Where = Where & " And ItemID = @ItemFrom"
            ElseIf CmbItemFromNo.Text.Trim = "" And Not CmbItemToNo.Text.Trim = "" Then
                Where = Where & " And ItemID = @ItemTo"
            End If
            If Not CmbItemName.Text.Trim = "" Then
                ' The name is matched anywhere in either the Arabic or English name through the
                ' @ItemName parameter.
                Where = Where & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If

            If CmbUnit.SelectedValue = "0" Then
            Else
                Where = Where & "  And UnitID='" & CmbUnit.SelectedValue & "'"
                ' The unit clause is also kept in NoU so the unit-count subquery in the per-unit
                ' query counts only the chosen unit.
                NoU = "  And UnitID='" & CmbUnit.SelectedValue & "'"
            End If

            If CmbWarehouse.SelectedValue = "0" Then
            Else
                Where = Where & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbType.SelectedIndex = 0 Then

            Else
                ' Index 0 means all types; other indexes map to TypeItems = index - 1, e.g. index
                ' 2 filters TypeItems = 1.
                Where = Where & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' The balance filter goes in HAVING because it tests the grouped SUM(QuantityAv):
            ' index 1 keeps positive, 2 negative, 3 zero balances.
            If CmbQtyBalance.SelectedIndex = 1 Then
                Having = " HAVING (SUM(QuantityAv) > 0)"
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                Having = " HAVING (SUM(QuantityAv) < 0)"
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                Having = " HAVING (SUM(QuantityAv) = 0)"
            End If
            If CmbStats.SelectedIndex = 1 Then
                Where = Where & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                Where = Where & "  And StatsItems = 1"
            End If
            If CmbVan.SelectedIndex = 1 Then
                Where = Where & "  And StatsTax =0"
            ElseIf CmbVan.SelectedIndex = 2 Then
                Where = Where & "  And StatsTax =1"
            ElseIf CmbVan.SelectedIndex = 3 Then
                ' Index 3 narrows taxed items further to those with AmountVan = 0.
                Where = Where & "  And StatsTax =1 and AmountVan=0"
            End If
            ' The chosen price column is always aliased PriceAverage in the query, so the grid,
            ' masking and totals code read one column name whatever price is shown.
            If CmbPrice.SelectedIndex = 0 Then
                PriceCol = "PriceSales"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                PriceCol = "PriceCost"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                PriceCol = "PriceAverage"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                PriceCol = "MinPrice"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                PriceCol = "WholePrice"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                PriceCol = "UnitPriceCostOpen"
            End If

            Dim ItemNameCol As String = ""
            Dim Group As String = ""
            Dim Unit As String = ""
            Dim WareHouse As String = ""
            If currentLanguage = "ar-Sa" Then
                ItemNameCol = "ItemName"
                Group = "Groups"
                Unit = "Units"
            ElseIf currentLanguage = "en-Us" Then
                ItemNameCol = "ItemNameEng"
                Group = "GroupsEng"
                Unit = "UnitsEng"
            End If
            ' The same Order text is used inside ROW_NUMBER() OVER and as the final ORDER BY, so
            ' the Sr numbers follow display order. Qty DESC puts each item's larger units first
            ' within a branch, which GetQuantityUnit depends on.
            If CmbOrder.SelectedIndex = 0 Then
                Order = " Order by ItemID,BranchID,Qty DESC"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                Order = " Order by " & ItemNameCol & ",BranchID,Qty DESC"
            ElseIf CmbOrder.SelectedIndex = 2 Then
                Order = " Order by " & Group & ",ItemID,BranchID,Qty DESC"
            End If
            ' Main-unit mode reads ViewItems and computes Total in SQL as the rounded product of
            ' summed quantity and price.
            If ChMainUnit.Checked = True Then
                If currentLanguage = "ar-Sa" Then
                    WareHouse = "(Select BWBrWaName from BranchsAndWarehouse Where BWCode=ViewItems.BranchID)"
                ElseIf currentLanguage = "en-Us" Then
                    WareHouse = "(Select BWBrWaNameEng from BranchsAndWarehouse Where BWCode=ViewItems.BranchID)"
                End If
                Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(" & Order & ") as Sr,ItemID," & ItemNameCol & " as ItemName," & Unit & " as Units," & Group & " as Groups,CompName," & WareHouse & " as WareHouse,sum(QuantityIn) as QuantityIn, Sum(QuantityAv) as QuantityAv,Max(" & PriceCol & ") as PriceAverage,Round(sum(QuantityAv)*Max(" & PriceCol & "),2) as  Total from dbo.ViewItems where " & " BranchID <>''  " & Where & " Group By ItemID," & ItemNameCol & "," & Unit & "," & Group & ",CompName ,BranchID ,Qty" & Having & Order, SqlConstring)
            Else
                If currentLanguage = "ar-Sa" Then
                    WareHouse = "(Select BWBrWaName from BranchsAndWarehouse Where BWCode=ViewIndexOfItems.BranchID)"
                ElseIf currentLanguage = "en-Us" Then
                    WareHouse = "(Select BWBrWaNameEng from BranchsAndWarehouse Where BWCode=ViewIndexOfItems.BranchID)"
                End If
                ' Per-unit mode returns Total as 0.00 and adds QtyFill (the unit's Qty), BranchIDR
                ' and NoU, the number of units the item has in that branch, for GetQuantityUnit to
                ' use.
                Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(" & Order & ") as Sr,ItemID," & ItemNameCol & " as ItemName," & Unit & " as Units," & Group & " as Groups,CompName," & WareHouse & " as WareHouse,sum(QuantityIn) as QuantityIn,Sum(QuantityAv) as QuantityAv,Max(" & PriceCol & ") as PriceAverage,0.00 as  Total,Qty as QtyFill,BranchID as BranchIDR,isnull((select Count(*) from UnitsItems where ItemID=ViewIndexOfItems.ItemID and BranchID=ViewIndexOfItems.BranchID " & NoU & "),0) as NoU from dbo.ViewIndexOfItems where " & " BranchID <>'' " & Where & " Group By ItemID," & ItemNameCol & "," & Unit & "," & Group & ",CompName,BranchID ,Qty " & Having & Order, SqlConstring)
            End If
            ' All three parameters are always added; the query refers to them only when the
            ' matching item or name clause was appended.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)

            cmd = New SqlCommandBuilder(Ad)
            ' Clear empties the rows of every table in Tb but keeps the columns, so Fill loads
            ' fresh rows into the same table.
            Tb.Clear()
            Ad.Fill(Tb, "ViewIndexOfItems")
            If ChMainUnit.Checked = False Then
                GetQuantityUnit()
            End If
            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            ' Order matters: units are split first, then totals are summed from the split values,
            ' then ZeroQty may zero them, then the last row is selected.
            ADDTotal()
            ZeroQty()
            MoveRow()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs whether or not the query succeeded.
        Clsmain.DBOperation()
        FP.Close()

    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Selects the ItemID cell of the last grid row, which scrolls the grid to the
                ' bottom where the totals are.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Walks the rows of one item and branch in order, largest unit first. The first row's
    ''' QuantityAv is taken as the stock to split, and it is shared out across the item's units.
    ''' Each unit except the last gets the whole count that fits (\), and the remainder carries on.
    ''' The last unit, the one whose running position NoU equals the row's NoU count, gets the exact
    ''' remaining quotient (/). Example: 25 in stock, units of 12 and 1, NoU = 2: the first row gets
    ''' 25 \ 12 = 2, leaving 1, and the second row gets 1 / 1 = 1.
    ''' </summary>
    Sub GetQuantityUnit()
        Dim QtyAvailable As String = "0"
        Dim ItemID As String = ""
        Dim BranchID As String = ""
        Dim QtyFill As String = "0"
        Dim NoU As Integer = 1
        For i As Integer = 0 To Tb.Tables("ViewIndexOfItems").Rows.Count - 1
            Try
                ' A row with the same ItemID and BranchIDR as the previous one continues the
                ' current group; anything else starts a new group.
                If ItemID = Tb.Tables("ViewIndexOfItems").Rows(i)("ItemID") And BranchID = Tb.Tables("ViewIndexOfItems").Rows(i)("BranchIDR").ToString Then

                    If NoU = Val(Tb.Tables("ViewIndexOfItems").Rows(i)("NoU")) Then
                        Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") = Val(QtyAvailable / Tb.Tables("ViewIndexOfItems").Rows(i)("QtyFill"))
                        QtyAvailable = QtyAvailable - (Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") * Tb.Tables("ViewIndexOfItems").Rows(i)("QtyFill"))
                        Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = Math.Round((Val(Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv")) * Val(Tb.Tables("ViewIndexOfItems").Rows(i)("PriceAverage"))), 2)
                        NoU = 1
                    Else
                        ' VB's \ turns both operands into whole numbers, rounding any fraction,
                        ' before dividing, so the carried remainder is what this unit cannot hold.
                        Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") = Val(QtyAvailable \ Tb.Tables("ViewIndexOfItems").Rows(i)("QtyFill"))
                        QtyAvailable = QtyAvailable - (Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") * Tb.Tables("ViewIndexOfItems").Rows(i)("QtyFill"))
                        Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = Math.Round((Val(Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv")) * Val(Tb.Tables("ViewIndexOfItems").Rows(i)("PriceAverage"))), 2)
                        NoU += 1
                    End If
                Else
                    ItemID = Tb.Tables("ViewIndexOfItems").Rows(i)("ItemID")
                    BranchID = Tb.Tables("ViewIndexOfItems").Rows(i)("BranchIDR").ToString
                    QtyFill = Tb.Tables("ViewIndexOfItems").Rows(i)("QtyFill")
                    ' A new group takes this first row's QuantityAv as the whole stock; later rows
                    ' of the group use the remaining balance and ignore their own QuantityAv.
                    QtyAvailable = Val(Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv"))
                    NoU = 1
                    ' An item with a single unit gets the plain quotient at once and the counter
                    ' stays at 1 for the next group.
                    If Val(Tb.Tables("ViewIndexOfItems").Rows(i)("NoU")) = NoU Then
                        Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") = Val(QtyAvailable / QtyFill)
                        Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = Math.Round((Val(Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv")) * Val(Tb.Tables("ViewIndexOfItems").Rows(i)("PriceAverage"))), 2)
                        NoU = 1
                    Else
                        Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") = Val(QtyAvailable \ QtyFill)
                        QtyAvailable = QtyAvailable - (Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") * Tb.Tables("ViewIndexOfItems").Rows(i)("QtyFill"))
                        Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = Math.Round((Val(Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv")) * Val(Tb.Tables("ViewIndexOfItems").Rows(i)("PriceAverage"))), 2)
                        NoU += 1
                    End If


                End If

            Catch ex As Exception

            End Try


        Next
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 and F4 act only when the matching button is enabled, and Escape closes the form. No value
    ''' is returned, so False is returned and the key still goes on to normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                FillGridSearch()
            End If
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

   
    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid from showing its default error
    ''' dialog, e.g. for the text in separator rows.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click

        
        BTNPRINTED()

    End Sub
    ''' <summary>
    ''' Prints only when the grid has rows, choosing the Arabic or English report file from the
    ''' startup folder and passing Tb's "ViewIndexOfItems" table. The third GetValueHi argument is
    ''' True for sales, minimum and wholesale prices (indexes 0, 3 and 4). For the cost-type prices
    ''' it is CostHide.
    ''' </summary>
    Function BTNPRINTED()

        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim HeaderText As String = ""
                Dim DsR As New Reports.DSReport
                Dim ReportName As String = ""
                If currentLanguage = "ar-Sa" Then
                    ReportName = Application.StartupPath & "\InventoryIndexOfItemsSum.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    ReportName = Application.StartupPath & "\InventoryIndexOfItemsSumEng.rpt"
                End If
                Dim Clreports As New Reports.ClsReport
                Clreports.SetvaluesForReport(HeaderText, Tb, ReportName, "ViewIndexOfItems")
                Dim frm As New Reports.FrmMainReport
                If CmbPrice.SelectedIndex = 0 Or CmbPrice.SelectedIndex = 3 Or CmbPrice.SelectedIndex = 4 Then
                    frm.GetValueHi(2, "", True)
                Else
                    frm.GetValueHi(2, "", CostHide)
                End If
                frm.Show()

            End If
        Catch ex As Exception

        End Try


    End Function
    Private Sub FrmInderxOfItemsSum_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Permissions are read once here, for the branch selected in Load; changing the branch
        ' later does not reload them.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
