''' <summary>
''' Lists item stock balances from database views, filtered by the form's combo boxes, and shows
''' them in DGVINVOICE with a separator row and a totals row at the bottom. Load fills the lookups
''' and sets default choices. Shown then loads PermissionString for the selected branch and applies
''' it, which enables the buttons and sets CostHide. A search (BtnShow or F7) builds the SQL, fills
''' table "ViewIndexOfItems" in the shared DataSet Tb, splits balances per unit when ChMainUnit is
''' off, appends totals and zeroes columns chosen for printing. Printing (BtnPrint or F4) hands that
''' same Tb to the report. CostHide is read by both cell formatting and printing to hide cost
''' figures.
''' </summary>
Public Class FrmInderxOfItems
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Every search clears and refills the "ViewIndexOfItems" table here. GetQuantityUnit,
    ''' ADDTotal, ZeroQty, SumTotal and BTNPRINTED all read or change that same table, so they must
    ''' run after Fill.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' A new adapter is built on each search, and its select text depends on ChMainUnit.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Starts True and is overwritten from the permission check in SetThisFormPermissions. When
    ''' False, the grid masks cost-based prices and the report gets False too.
    ''' </summary>
    Dim CostHide As Boolean = True

    ''' <summary>
    ''' FillComboBoxes must run first, because the indexes set below need the items loaded. The
    ''' defaults map to FillGridSearch choices: CmbOrder 1 sorts by item name, and CmbPrice 2 reads
    ''' the PriceAverage column.
    ''' </summary>
    Private Sub FrmInderxOfItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBoxes()
        CmbOrder.SelectedIndex = 1
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        CmbQtyBalance.SelectedIndex = 0
        CmbPrice.SelectedIndex = 2
        CmbVan.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Item numbers are typed in English whatever the UI language, and any failure to switch the
    ''' keyboard is ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemToNo.GotFocus, CmbItemFromNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The keyboard follows the current UI language; for any other language value the layout stays
    ''' as it is.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If


    End Sub
    ''' <summary>
    ''' Releasing the Ctrl key opens the search dialog in mode "4" and copies its NOR result into
    ''' this box. On Error Resume Next means any failure in the dialog leaves the box unchanged.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "4"
                Fr.ShowDialog()
                CmbItemFromNo.Text = Fr.NOR

        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "4"
                Fr.ShowDialog()
                CmbItemToNo.Text = Fr.NOR

        End Select
    End Sub
    ''' <summary>
    ''' Same search mode as the number boxes, but this box takes the dialog's NAMER result instead
    ''' of NOR.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "4"
                Fr.ShowDialog()
                CmbItemName.Text = Fr.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Lookup combos use their own dialog mode, and a NOR of "0" leaves the current selection
    ''' untouched.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "10"
                Fr.ShowDialog()
                If Fr.NOR <> "0" Then
                    CmbGroups.SelectedValue = Fr.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "11"
                Fr.ShowDialog()
                If Fr.NOR <> "0" Then
                    CmbClass.SelectedValue = Fr.NOR
                End If
        End Select
    End Sub
    Private Sub CmbModelName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "12"
                Fr.ShowDialog()
                If Fr.NOR <> "0" Then
                    CmbModelName.SelectedValue = Fr.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "13"
                Fr.ShowDialog()
                If Fr.NOR <> "0" Then
                    CmbCompany.SelectedValue = Fr.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "14"
                Fr.ShowDialog()
                If Fr.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = Fr.NOR
                End If
        End Select
    End Sub
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "16"
                Fr.ShowDialog()
                If Fr.NOR <> "0" Then
                    CmbBranchName.SelectedValue = Fr.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Wired to CmbUnit, despite the handler's name.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "15"
                Fr.ShowDialog()
                If Fr.NOR <> "0" Then
                    CmbUnit.SelectedValue = Fr.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs for every cell being formatted, so the Total column is repainted on each call.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        DGVINVOICE(DGVINVOICE.Columns("Total").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender

        ' Masking applies only when the price source is cost-based: index 1 is PriceCost, 2 is
        ' PriceAverage and 5 is UnitPriceCostOpen. It also needs CostHide to be False.
        If CmbPrice.SelectedIndex = 1 Or CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 5 Then
            If CostHide = False Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceAverage") Or _
                     DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Total") Then
                    If Not e.Value Is Nothing Then
                        ' Only the displayed text changes, and Tb keeps the number. For example,
                        ' "125.50" is shown as "******", one asterisk per character.
                        e.Value = New String("*", e.Value.ToString().Length)
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Each lookup defaults to SelectedValue 0, which FillGridSearch treats as "no filter". The
    ''' branch combo instead defaults to the current BranchID, so the first search is limited to
    ''' that branch, and Shown loads permissions for it.
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim Ds As New DataSet
        Dim SqlString As String
        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnit, Ds, SqlString, "1")
        CmbUnit.SelectedValue = 0

        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Ds, SqlString, "1")
        CmbGroups.SelectedValue = 0

        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Ds, SqlString, "1")
        CmbClass.SelectedValue = 0

        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, Ds, SqlString, "1")
        CmbModelName.SelectedValue = 0

        SqlString = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouse, Ds, SqlString, "1")
        CmbWarehouse.SelectedValue = 0

        SqlString = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, Ds, SqlString, "1")
        CmbBranchName.SelectedValue = CInt(BranchID)

        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Ds, SqlString, "1")
        CmbCompany.SelectedValue = 0

    End Sub

    ''' <summary>
    ''' PermissionString must already be loaded for the user and branch, which Shown does just
    ''' before calling this.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim ClsPerm As New Classes.ClsPermissions
        CmbBranchName.Enabled = ClsPerm.HasPermission(PermissionString, 403)
        BtnShow.Enabled = ClsPerm.HasPermission(PermissionString, 236)
        BtnPrint.Enabled = ClsPerm.HasPermission(PermissionString, 237)

        ' Without this permission CostHide becomes False, and cost columns are masked in the grid
        ' and the report.
        CostHide = ClsPerm.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices)

    End Sub

    ''' <summary>
    ''' Opens the item card for the clicked row's ItemID as a sibling MDI child, and stores the ID
    ''' in the shared ItemNo. Errors, such as on rows without an item, are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
            Dim Fr As New BasicData.FrmItems
            Fr.MdiParent = Me.MdiParent
            Fr.GetItemNo(ItemNo)
            Fr.Show()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The check finds the totals row by its label, but the formats are always applied to the row
    ''' at index Rows.Count - 2, not to the matched row itself.
    ''' </summary>
    Public Sub FormDG()
        Dim row As DataGridViewRow
        For Each row In DGVINVOICE.Rows()
            If Not row.IsNewRow Then
                If row.Cells("WareHouse").Value = Clsmain.GetMsg("TotalN") Then
                    DGVINVOICE(DGVINVOICE.Columns("QuantityIn").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "=========="
                    DGVINVOICE(DGVINVOICE.Columns("QuantityAv").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "=========="
                    DGVINVOICE(DGVINVOICE.Columns("Total").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                    DGVINVOICE(DGVINVOICE.Columns("PriceCost").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "=========="
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs after ADDTotal, so the zeroing below also reaches the separator and totals rows.
    ''' ChPrintQty clears balances and ChPrintPrice clears prices, and either one clears Total.
    ''' </summary>
    Public Function ZeroQty()
        If ChPrintQty.Checked = True Then

            For i = 0 To Tb.Tables("ViewIndexOfItems").Rows.Count() - 1
                Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") = 0
                Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = 0
            Next
        End If
        If ChPrintPrice.Checked = True Then

            For i = 0 To Tb.Tables("ViewIndexOfItems").Rows.Count() - 1

                Tb.Tables("ViewIndexOfItems").Rows(i)("PriceAverage") = 0
                Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = 0
            Next
        End If
    End Function
    ''' <summary>
    ''' T is inserted as a column name into a DataTable Compute expression over all rows. An empty
    ''' table or a failed expression yields 0. The sum is rounded to two places, for example 1.234 +
    ''' 2.5 = 3.734 becomes 3.73.
    ''' </summary>
    Public Function SumTotal(T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewIndexOfItems").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' The separator row is added before the sums are taken, and its numeric cells are 0 so it
    ''' changes no total. The totals row is added only after the sums are computed, so it does not
    ''' count itself.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim row As DataRow = Tb.Tables("ViewIndexOfItems").NewRow()
            row("WareHouse") = "========="
            row("Groups") = "======="
            row("ItemName") = "================"
            row("Units") = "======"
            row("QuantityIn") = 0
            row("QuantityAv") = 0
            row("Total") = 0
            row("PriceAverage") = 0
            Tb.Tables("ViewIndexOfItems").Rows.Add(row)
            row = Tb.Tables("ViewIndexOfItems").NewRow()
            ' FormDG finds this row by the same GetMsg("TotalN") label.
            row("WareHouse") = Clsmain.GetMsg("TotalN")
            row("QuantityAv") = SumTotal("QuantityAv")
            row("QuantityIn") = SumTotal("QuantityIn")
            row("Total") = SumTotal("Total")
            Tb.Tables("ViewIndexOfItems").Rows.Add(row)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillGridSearch()
        ' The wait form is shown and painted by DoEvents before the query blocks the UI thread,
        ' and it is closed after the Try whatever the outcome.
        Dim Fr As New Classes.FrmPleaseWait
        Fr.Show()
        Application.DoEvents()
        Try

            ' Every clause starts with " And " because the base query already has WHERE BranchID
            ' <>'', so the clauses can be appended in any combination.
            Dim Filterstring As String = ""
            Dim OrderString As String = ""
            Dim SelectedC As String = ""
            Dim QuW As String = ""
            If CmbGroups.SelectedValue = "0" Then
                'Groups
            Else
                ' LoadTreeGroup's result is placed inside IN (...), so it must be a
                ' comma-separated list of codes.
                Dim ItemNo As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Filterstring = Filterstring & " And MDCodeGroup  in (" & ItemNo & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
                'Company 
            Else
                Dim ItemNo As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Filterstring = Filterstring & " And MDCodeGroup1  in (" & ItemNo & ") "
            End If
            If CmbBranchName.SelectedValue = "0" Then

            Else
                Filterstring = Filterstring & "  And BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            If CmbClass.SelectedValue = 0 Then

            Else
                Filterstring = Filterstring & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then

            Else
                Filterstring = Filterstring & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If
            ' With both bounds given the item number is a range. With only one given, it becomes
            ' an exact match on that one. The values go in as parameters, added further down.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Filterstring = Filterstring & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Filterstring = Filterstring & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Filterstring = Filterstring & " And ItemID = @ItemToNo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' Matches the typed text as a substring of either name column.
                Filterstring = Filterstring & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            If CmbUnit.SelectedValue = "0" Then

            Else
                Filterstring = Filterstring & "  And UnitID='" & CmbUnit.SelectedValue & "'"
                ' The unit filter is also kept in QuW so that the NoU unit-count subquery counts
                ' only the chosen unit.
                QuW = "  And UnitID='" & CmbUnit.SelectedValue & "'"

            End If
            If CmbWarehouse.SelectedValue = "0" Then

            Else
                Filterstring = Filterstring & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""

            End If
            If CmbType.SelectedIndex = 0 Then

            Else
                ' Index 0 means all types, and other indexes shift down by one; for example, index
                ' 2 filters TypeItems=1.
                Filterstring = Filterstring & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' Index 1 keeps positive balances, 2 keeps negative ones, 3 keeps zero, and 0 adds no
            ' filter.
            If CmbQtyBalance.SelectedIndex = 1 Then
                Filterstring = Filterstring & "  And QuantityAv > 0"
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                Filterstring = Filterstring & "  And QuantityAv < 0"
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                Filterstring = Filterstring & "  And QuantityAv = 0"
            End If
            If CmbStats.SelectedIndex = 1 Then
                Filterstring = Filterstring & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                Filterstring = Filterstring & "  And StatsItems = 1"
            End If
            If CmbVan.SelectedIndex = 1 Then
                Filterstring = Filterstring & "  And StatsTax =0"
            ElseIf CmbVan.SelectedIndex = 2 Then
                Filterstring = Filterstring & "  And StatsTax =1"
            ElseIf CmbVan.SelectedIndex = 3 Then
                ' Index 3 narrows StatsTax=1 further to rows whose AmountVan is 0.
                Filterstring = Filterstring & "  And StatsTax =1 and AmountVan=0"
            End If
            ' Whichever price column is chosen is aliased as PriceAverage, so the grid, totals,
            ' masking and report all use one column name.
            If CmbPrice.SelectedIndex = 0 Then
                SelectedC = "PriceSales"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                SelectedC = "PriceCost"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                SelectedC = "PriceAverage"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                SelectedC = "MinPrice"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                SelectedC = "WholePrice"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                SelectedC = "UnitPriceCostOpen"
            End If


            Dim NamesField As String = ""
            Dim UnitsField As String = ""
            Dim GroupsField As String = ""

            Dim WarehousesField As String = ""
            If currentLanguage = "ar-Sa" Then
                ' The batch number is appended to the name only when BatchNo is not empty, for
                ' example "Bolt # B12".
                NamesField = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
                GroupsField = "Groups"
                UnitsField = "Units"

            ElseIf currentLanguage = "en-Us" Then

                NamesField = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
                GroupsField = "GroupsEng"
                UnitsField = "UnitsEng"


            End If
            ' The same string numbers Sr through ROW_NUMBER() OVER and also sorts the result, so
            ' Sr counts 1, 2, 3 in the order shown.
            If CmbOrder.SelectedIndex = 0 Then
                OrderString = " Order by ItemID,WareHouseID,BatchNo,Qty DESC"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                OrderString = " Order by " & NamesField & ",WareHouseID,Qty DESC"
            ElseIf CmbOrder.SelectedIndex = 2 Then
                OrderString = " Order by Groups,ItemID,WareHouseID,BatchNo,Qty DESC"

            End If
            ' The two source views name the warehouse column differently, so the choice follows
            ' ChMainUnit as well as the language.
            If ChMainUnit.Checked = True Then
                If currentLanguage = "ar-Sa" Then
                    WarehousesField = "WarehouseName"

                ElseIf currentLanguage = "en-Us" Then

                    WarehousesField = "WarehouseNameEng"
                End If
            Else

                If currentLanguage = "ar-Sa" Then
                    WarehousesField = "WareHouse"

                ElseIf currentLanguage = "en-Us" Then
                    WarehousesField = "WareHouseEng"
                End If
            End If
            If ChMainUnit.Checked = True Then

                ' ViewItems gives one row per balance, and Total is computed in SQL as QuantityAv
                ' times price, rounded to 2 places.
                Ad = New SqlClient.SqlDataAdapter("Select ROW_NUMBER() OVER(" & OrderString & ") as Sr,ItemID," & NamesField & _
                                                  " as ItemName," & UnitsField & _
                                                  " as Units," & GroupsField & _
                                                  " as Groups, CompName," & WarehousesField & " as WareHouse,QuantityIn, QuantityAv," & _
                                                  SelectedC & " as PriceAverage,round(QuantityAv*" & SelectedC & ",2) as  Total from dbo.ViewItems where  BranchID <>''  " & Filterstring & OrderString & "", SqlConstring)
            Else

                ' Total starts as 0.00 and is filled in by GetQuantityUnit. QtyFill, WareHouseID,
                ' NoU and BatchNo are fetched for that split. NoU counts the item's UnitsItems
                ' rows in the row's branch, limited by QuW when a unit is chosen.
                Ad = New SqlClient.SqlDataAdapter("Select ROW_NUMBER() OVER(" & OrderString & ") as Sr,ItemID," & NamesField & _
                                                   " as ItemName," & UnitsField & _
                                                   " as Units," & GroupsField & _
                                                   " as Groups,CompName," & WarehousesField & " as WareHouse,QuantityIn, QuantityAv," & _
                                                     SelectedC & " as PriceAverage,0.00 as  Total,Qty as QtyFill,BranchID as  BranchIDR,WareHouseID,isnull((select Count(*) from UnitsItems where ItemID=ViewIndexOfItems.ItemID and BranchID=ViewIndexOfItems.BranchID " & QuW & "),0) as NoU,BatchNo from dbo.ViewIndexOfItems where  BranchID <>'' " & Filterstring & OrderString & " ", SqlConstring)

            End If
            ' All three parameters are added whether or not the filter text refers to them.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)

            cmd = New SqlClient.SqlCommandBuilder(Ad)

            ' Clears the previous search's rows, including its separator and totals rows, before
            ' refilling.
            Tb.Clear()
            Ad.Fill(Tb, "ViewIndexOfItems")

            ' GetQuantityUnit runs before ADDTotal so the sums use the split quantities. ZeroQty
            ' follows ADDTotal so the totals are blanked too.
            If ChMainUnit.Checked = False Then
                GetQuantityUnit()
            End If
            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            ADDTotal()
            ZeroQty()
            MoveRow()

        Catch ex As Exception
            ' Any SQL or fill error is shown to the user, and the grid keeps whatever Tb holds.
            MsgBox(ex.Message)

        End Try
        Clsmain.DBOperation()
        Fr.Close()
    End Sub

    ''' <summary>
    ''' The last row is the totals row, so this scrolls the grid to the bottom and selects it. An
    ''' empty grid is left alone.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Splits each item's balance across its units when ChMainUnit is off. Rows of one item,
    ''' warehouse and batch must be adjacent, with the largest QtyFill first, since every
    ''' OrderString keeps them together and ends in Qty DESC. The first row's QuantityAv is taken as the whole
    ''' balance. Each unit but the last gets a whole count by integer division and passes the
    ''' remainder on. The last unit, where the row count reaches NoU, takes the rest by true
    ''' division. Example: balance 30, box QtyFill 12, piece QtyFill 1, NoU 2. The box gets 30 \ 12
    ''' = 2, leaving 6, and the piece gets 6 / 1 = 6.
    ''' </summary>
    Sub GetQuantityUnit()
        ' The group key (IdOld, WOld, bacthOld), the balance still to share out (TQty), the first
        ' row's QtyFill (QTF) and the row's position in the group (NOUD) carry over from row to
        ' row.
        Dim TQty = "0"
        Dim IdOld = ""
        Dim WOld = ""
        Dim QTF = "0"
        Dim bacthOld = ""
        Dim NOUD = 1
        For i = 0 To Tb.Tables("ViewIndexOfItems").Rows.Count() - 1
            Try
                ' A row continues the current group only when ItemID, WareHouseID and BatchNo all
                ' match the group's first row.
                If IdOld = Tb.Tables("ViewIndexOfItems").Rows(i)("ItemID") And WOld = Tb.Tables("ViewIndexOfItems").Rows(i)("WareHouseID").ToString() And bacthOld = Tb.Tables("ViewIndexOfItems").Rows(i)("BatchNo").ToString() Then
                    If NOUD = Val(Tb.Tables("ViewIndexOfItems").Rows(i)("NoU")) Then
                        ' Resetting NOUD here starts the count again for the next group.
                        Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") = Val(TQty / Tb.Tables("ViewIndexOfItems").Rows(i)("QtyFill"))
                        TQty = TQty - Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") * Tb.Tables("ViewIndexOfItems").Rows(i)("QtyFill")
                        Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = Math.Round(Val(Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv")) * Val(Tb.Tables("ViewIndexOfItems").Rows(i)("PriceAverage")), 2)
                        NOUD = 1
                    Else
                        Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") = Val(TQty \ Tb.Tables("ViewIndexOfItems").Rows(i)("QtyFill"))
                        TQty = TQty - Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") * Tb.Tables("ViewIndexOfItems").Rows(i)("QtyFill")
                        Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = Math.Round(Val(Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv")) * Val(Tb.Tables("ViewIndexOfItems").Rows(i)("PriceAverage")), 2)
                        NOUD = NOUD + 1
                    End If

                Else
                    ' Any change of item, warehouse or batch starts a new group, and this row's
                    ' QuantityAv becomes the balance to share out.
                    IdOld = Tb.Tables("ViewIndexOfItems").Rows(i)("ItemID")
                    WOld = Tb.Tables("ViewIndexOfItems").Rows(i)("WareHouseID").ToString()
                    bacthOld = Tb.Tables("ViewIndexOfItems").Rows(i)("BatchNo").ToString()
                    QTF = Tb.Tables("ViewIndexOfItems").Rows(i)("QtyFill")
                    TQty = Val(Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv"))
                    NOUD = 1
                    ' An item with a single unit takes the whole balance by true division; for
                    ' example, balance 30 with QtyFill 12 gives 2.5.
                    If Val(Tb.Tables("ViewIndexOfItems").Rows(i)("NoU")) = NOUD Then
                        Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") = Val(TQty / QTF)
                        Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = Math.Round(Val(Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv")) * Val(Tb.Tables("ViewIndexOfItems").Rows(i)("PriceAverage")), 2)
                        NOUD = 1
                    Else
                        Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") = Val(TQty \ QTF)
                        TQty = TQty - Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") * Tb.Tables("ViewIndexOfItems").Rows(i)("QtyFill")
                        Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = Math.Round(Val(Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv")) * Val(Tb.Tables("ViewIndexOfItems").Rows(i)("PriceAverage")), 2)
                        NOUD = NOUD + 1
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
    ''' F7 and F4 act only when BtnShow or BtnPrint is enabled, so keyboard shortcuts obey the same
    ''' permissions as the buttons.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 Then

            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else

            End If

        End If
        If keyData = Keys.F4 Then

            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else

            End If
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for cells it cannot
    ''' display.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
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
    ''' The report file is chosen by language from the application's startup folder. It gets Tb as
    ''' displayed, including the separator, the totals row and any columns zeroed by ZeroQty.
    ''' </summary>
    Function BTNPRINTED()
        Try
            If DGVINVOICE.Rows.Count > 0 Then

                Dim Sql As String = ""
                Dim iDSreport4 As New Reports.DSReport
                Dim CrpReportdocumentPath As String = ""
                If currentLanguage = "ar-Sa" Then
                    CrpReportdocumentPath = Application.StartupPath & "\" & "InventoryIndexOfItems.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    CrpReportdocumentPath = Application.StartupPath & "\" & "InventoryIndexOfItemsEng.rpt"

                End If
                Dim csv As New Reports.ClsReport
                csv.SetvaluesForReport(Sql, Tb, CrpReportdocumentPath, "ViewIndexOfItems")
                Dim Freport As New Reports.FrmMainReport
                ' Indexes 0, 3 and 4 pick sales, minimum or wholesale prices, which are always
                ' shown. Cost-based prices follow CostHide, just as the grid masking does.
                If CmbPrice.SelectedIndex = 0 Or CmbPrice.SelectedIndex = 3 Or CmbPrice.SelectedIndex = 4 Then
                    Freport.GetValueHi(2, "", True)
                Else
                    Freport.GetValueHi(2, "", CostHide)
                End If

                Freport.Show()

            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Runs after Load, so CmbBranchName already holds BranchID when the permission string is read
    ''' for this user and branch.
    ''' </summary>
    Private Sub FrmInderxOfItems_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Left empty, so changing the branch does not reload PermissionString; the new branch only
    ''' affects the next search's filter.
    ''' </summary>
    Private Sub CmbBranchName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub

    Private Sub CmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbGroups.SelectedIndexChanged

    End Sub

    Private Sub CmbClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbClass.SelectedIndexChanged

    End Sub

    Private Sub CmbModelName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbModelName.SelectedIndexChanged

    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged

    End Sub
End Class
