' Builds a per-item profit summary from the ViewProfitItems view. It turns the form's date, time
' and combo filters into one grouped query, fills the form-level dataset Tb, and computes each
' row's profit percentage. It can then drop rows by the sign of their profit, and it appends a
' separator row and a grand-total row before binding Tb to the grid. Load fills the lookup combos
' and sets default filter indexes; Shown then reads permissions and runs the first query, so the
' filters already have values when it starts. Printing hands the same Tb, summary rows included,
' to a report file chosen by the UI language. Double-clicking a row passes its item code through
' the shared ItemNo variable to FrmProfitItems.
Imports Classes
Imports BasicData
Imports Reports
Imports System.Data.SqlClient
Imports System.Data
Public Class FrmProfitItemsSum
    ''' <summary>
    ''' Helper used for settings, lookup queries, combo filling, code-list expansion for the IN
    ''' filters, and messages.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the "ViewProfitItems" table from the last query, plus the rows ADDTotal appends;
    ''' SumTotal, ADDTotal, SumQty and printing all read it from here.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Replaced on every query, with the SQL text and any item parameters of that run.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmProfitItemsSum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Only the start date is set from the stored setting. The Try guards just these
            ' defaults, so a failure here still lets FillComboBoxes run below.
            DTFrom.Text = Clsmain.GetSetting("D")
            CmbOrderDoc.SelectedIndex = 0
            ' Defaults traced through LoadDispaySearchAddItem: DUOrder 1 sorts by NetTotal
            ' ascending, CmbOrderDoc 0 takes FrmValue 5, 9 and 10, and CmbTypeInvoice 0 and
            ' CmbBalance 0 add no filter.
            DUOrder.SelectedIndex = 1
            CmbTypeInvoice.SelectedIndex = 0
            CmbBalance.SelectedIndex = 0

        Catch ex As Exception

        End Try
        FillComboBoxes()

        ' ItemNo is set by GetItem or by a grid double-click before this form loads. When it is
        ' set, the item code is preselected and its name is looked up in the column that matches
        ' the UI language.
        If ItemNo <> "" Then
            CmbItemNo.Text = ItemNo
            If currentLanguage = "ar-Sa" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Item codes are typed with the English layout, whatever the UI language; the name box below
    ''' follows the UI language instead.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbItemName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog modally and copies its code and name back. Unlike the
    ''' other lookups, both item boxes are overwritten even when the dialog returns nothing.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmGetSearchData As New FrmSearchData()
                With frmGetSearchData
                    .Frm = "4"
                    .ShowDialog()
                End With
                CmbItemNo.Text = frmGetSearchData.NOR
                CmbItemName.Text = frmGetSearchData.NAMER
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmGetSearchData As New FrmSearchData()
                With frmGetSearchData
                    .Frm = "4"
                    .ShowDialog()
                End With
                CmbItemNo.Text = frmGetSearchData.NOR
                CmbItemName.Text = frmGetSearchData.NAMER

        End Select
    End Sub

    ''' <summary>
    ''' Callers set the shared ItemNo through this before showing the form, so Load can preselect
    ''' that item. The function returns no value.
    ''' </summary>
    Public Function GetItem(ByVal ItemR As String)
        ItemNo = ItemR
    End Function
  
    ''' <summary>
    ''' Each of these Ctrl lookups keeps the current selection when the dialog returns "0". Any
    ''' other code is assigned as SelectedValue, so it must exist in the combo's list.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmGetSearchData As New FrmSearchData()
                With frmGetSearchData
                    .Frm = "1"
                    .ShowDialog()
                End With
                If Not frmGetSearchData.NOR = "0" Then
                    CmbCostCenter.SelectedValue = frmGetSearchData.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl lookup pattern, applied to the customer list.
    ''' </summary>
    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmGetSearchData As New FrmSearchData()
                With frmGetSearchData
                    .Frm = "20"
                    .ShowDialog()
                End With
                If Not frmGetSearchData.NOR = "0" Then
                    CmbCustomerName.SelectedValue = frmGetSearchData.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl lookup pattern, applied to the groups list.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmGetSearchData As New FrmSearchData()
                With frmGetSearchData
                    .Frm = "10"
                    .ShowDialog()
                End With
                If Not frmGetSearchData.NOR = "0" Then
                    CmbGroups.SelectedValue = frmGetSearchData.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl lookup pattern, applied to the class list.
    ''' </summary>
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmGetSearchData As New FrmSearchData()
                With frmGetSearchData
                    .Frm = "11"
                    .ShowDialog()
                End With
                If Not frmGetSearchData.NOR = "0" Then
                    CmbClass.SelectedValue = frmGetSearchData.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl lookup pattern, applied to the company list.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmGetSearchData As New FrmSearchData()
                With frmGetSearchData
                    .Frm = "13"
                    .ShowDialog()
                End With
                If Not frmGetSearchData.NOR = "0" Then
                    CmbCompany.SelectedValue = frmGetSearchData.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl lookup pattern, applied to the warehouse list.
    ''' </summary>
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmGetSearchData As New FrmSearchData()
                With frmGetSearchData
                    .Frm = "14"
                    .ShowDialog()
                End With
                If Not frmGetSearchData.NOR = "0" Then
                    CmbWarehouse.SelectedValue = frmGetSearchData.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' The separator and total rows have no ItemID; DBNull converts to "" here, so double-clicking
    ''' them opens nothing. For real rows the code goes out through the shared ItemNo, and the
    ''' detail form opens as a sibling in the same MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If Not DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString = "" Then
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                Dim FrmProfitItems As New FrmProfitItems
                FrmProfitItems.MdiParent = Me.MdiParent
                FrmProfitItems.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills every filter combo and selects 0 in each one. LoadDispaySearchAddItem treats 0 as "no
    ''' filter" for each of these combos.
    ''' </summary>
    Sub FillComboBoxes()
        ' This local Tb hides the form field, so the lookup tables never mix with the report table
        ' that SumTotal, ADDTotal and printing read.
        Dim Tb As New DataSet
        Dim str As String
        str = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbWarehouse, Tb, str, "1")
        CmbWarehouse.SelectedValue = 0

        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tb, str, "1")
        CmbGroups.SelectedValue = 0

        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tb, str, "1")
        CmbClass.SelectedValue = 0

        str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, Tb, str, "1")
        CmbCustomerName.SelectedValue = 0

        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tb, str, "1")
        CmbCompany.SelectedValue = 0


        str = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus "
        Clsmain.filldataset(CmbEmpName, Tb, str, "1")
        CmbEmpName.SelectedValue = "0"

        str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Tb, str, "1")
        CmbNameSalesman.SelectedValue = 0

        ' A user tied to a salesman gets the combo locked to that salesman, so every query is
        ' limited to that salesman's rows. The cost-center block below does the same for a fixed
        ' cost center.
        If Not SalesmanPosID = "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Tb, str, "2")
        CmbCostCenter.SelectedValue = 0
        If Not CostCenterPosID = "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

    End Sub
    ''' <summary>
    ''' Highlights the whole row of the clicked cell. A header click gives RowIndex -1, and the
    ''' exception that follows is ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            DGVINVOICE.Rows(e.RowIndex).Selected = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Show and Print are enabled only when PermissionString grants their codes. ProcessCmdKey and
    ''' Shown check these Enabled flags, so the shortcuts and the automatic first query follow the
    ''' same rule as the buttons.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim CFrmPermissions As New ClsPermissions

        BtnShow.Enabled = CFrmPermissions.HasPermission(PermissionString, 238)
        BtnPrint.Enabled = CFrmPermissions.HasPermission(PermissionString, 239)
    End Sub
    ''' <summary>
    ''' Sums a column of the loaded table with DataTable.Compute and rounds the result to 2 places.
    ''' It returns 0 when the table or column is missing, or when the sum cannot be read.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewProfitItems").Compute(("Sum(" & T & ")"), String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Must run after binding and after the balance filter, so the totals cover only the rows left
    ''' in the grid. The three main sums are taken before either extra row is added.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim NetProfit As String = SumTotal("Profit")
            Dim NetCostPriceTotal As String = SumTotal("NetCostPriceTotal")
            Dim NetTotal As String = SumTotal("NetTotal")
            Dim rowNew As System.Data.DataRow

            rowNew = Tb.Tables("ViewProfitItems").NewRow
            ' RowsAdded looks for this exact text to stop numbering, so the two must stay the
            ' same.
            rowNew.Item("ItemName") = "=========="
            Tb.Tables("ViewProfitItems").Rows.Add(rowNew)

            rowNew = Tb.Tables("ViewProfitItems").NewRow
            rowNew.Item("ItemName") = Clsmain.GetMsg("TotalN")
            rowNew.Item("Profit") = Val(NetProfit)
            rowNew.Item("NetCostPriceTotal") = Val(NetCostPriceTotal)
            rowNew.Item("NetTotal") = Val(NetTotal)
            ' This sum runs after the separator row is added, which has no effect because
            ' Compute's Sum skips null values.
            rowNew.Item("NetQuantity") = SumTotal("NetQuantity")
            ' For example, Profit 25 on a cost of 200 gives 25*100/200 = 12.5. A zero cost sets
            ' the total percentage to 0 instead of dividing by zero.
            If Val(NetCostPriceTotal) = 0 Then
                rowNew.Item("Per") = 0
            Else
                rowNew.Item("Per") = Math.Round((Val(NetProfit) * 100) / Val(NetCostPriceTotal), 2)
            End If

            Tb.Tables("ViewProfitItems").Rows.Add(rowNew)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' F7 and F4 act only while their buttons are enabled, and Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData

            Case Keys.F7
                If BtnShow.Enabled = True Then
                    Call LoadDispaySearchAddItem()
                End If
                Exit Select
            Case Keys.F4
                If BtnPrint.Enabled = True Then
                    Call BTNPRINTED()
                End If
            Case Keys.Escape
                Me.Close()
        End Select
    End Function
    ''' <summary>
    ''' Runs the report. It builds a WHERE suffix (str) and an ORDER BY (str2), fills Tb, sets each
    ''' row's percentage, applies the profit filter, binds the grid and appends the totals.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()
        ' DoEvents lets the wait form paint before the blocking query starts.
        Dim FrmWait As New FrmPleaseWait()
        FrmWait.Show()
        Application.DoEvents()
        Try
            Dim str As String = ""
            Dim str2 As String = ""
            Dim str3 As String = ""
            Dim str4 As String = ""

            ' The date range is applied only when both boxes hold more than the bare "/  /"
            ' separators. Each bound joins a date and its time box.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                str3 = DTFrom.Text & " " & FromTime.Text
                str4 = DTTo.Text & " " & ToTime.Text
                If IsDate(str3) Then str3 = Format(CDate(str3), "yyyy/MM/dd HH:mm")
                If IsDate(str4) Then str4 = Format(CDate(str4), "yyyy/MM/dd HH:mm")
                ' The range is compared against the text made by joining DateGr and TimeIN. The
                ' bounds are therefore reformatted to the fixed-width yyyy/MM/dd HH:mm form, whose
                ' text order follows time order; text that is not a valid date is used as typed.
                str = str & " And DateGr +' '+ TimeIN " & "" & " BETWEEN '" & str3 & "' AND '" & str4 & "'"
            End If
            ' Each empty Then branch here means the combo holds 0, so no condition is added.
            ' Otherwise the expanded code list from Clsmain goes inside IN (...).
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim groups As String
                groups = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                str = str & " And MDCodeGroup  in (" & groups & ") "
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                str = str & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim Company As String
                Company = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                str = str & " And MDCodeGroup1  in (" & Company & ") "
            End If

            ' The item conditions use @ItemID and @ItemName, which are added further down under
            ' exactly the same Trim checks; the two sets of checks must stay in step. The name
            ' matches when it occurs anywhere in either the Arabic or the English name.
            If CmbItemNo.Text.Trim <> "" Then
                str = str & " And ItemID = @ItemID "
            End If
            If CmbItemName.Text.Trim <> "" Then
                str = str & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim Cres As String
                Cres = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim CostCenter As String = " And CostCenterID  in (" & Cres & ") "
                str = str & CostCenter
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                str = str & "  And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If

            If CmbCustomerName.SelectedValue = "0" Then
            Else
                str = str & " And PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If


            ' Index 1 keeps PayType 0 and index 2 keeps PayType 1; index 0 keeps both.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                str = str & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                str = str & "  And PayType=1"
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                str = str & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If

            If CmbEmpName.SelectedValue = "0" Then
            Else
                str = str & "  And EmployeeID= " & CmbEmpName.SelectedValue & ""
            End If


            ' Index 0 takes all three FrmValue codes, while indexes 1 and 2 take subsets of them.
            If CmbOrderDoc.SelectedIndex = 0 Then
                str = str & " And FrmValue in (5,9,10)"
            ElseIf CmbOrderDoc.SelectedIndex = 1 Then
                str = str & " And FrmValue in (9,10)"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                str = str & " And FrmValue in (5)"
            End If

            ' Even indexes sort descending and odd indexes ascending, over NetTotal,
            ' NetCostPriceTotal, Profit and NetQuantity in pairs. With no match there is no ORDER
            ' BY.
            If DUOrder.SelectedIndex = 0 Then
                str2 = " ORDER BY NetTotal DESC "
            ElseIf DUOrder.SelectedIndex = 1 Then
                str2 = " Order By NetTotal  ASC"
            ElseIf DUOrder.SelectedIndex = 2 Then
                str2 = " Order By NetCostPriceTotal  DESC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                str2 = " Order By NetCostPriceTotal  ASC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                str2 = " Order By Profit  DESC"
            ElseIf DUOrder.SelectedIndex = 5 Then
                str2 = " Order By Profit  ASC"
            ElseIf DUOrder.SelectedIndex = 6 Then
                str2 = " Order By NetQuantity  DESC"
            ElseIf DUOrder.SelectedIndex = 7 Then
                str2 = " Order By NetQuantity  ASC"
            End If
            Dim itemname As String = ""
            Dim GPname As String = ""
            ' Picks the name columns that the subqueries read, so item and group names come out in
            ' the UI language.
            If currentLanguage = "ar-Sa" Then
                itemname = "ItemName"
                GPname = "MName"
            ElseIf currentLanguage = "en-Us" Then
                itemname = "ItemNameEng"
                GPname = "MNameEng"
            End If
            ' Grouping by ItemID and MDCodeGroup gives one row per item per group, with sums
            ' rounded to 2 places. Per comes back as a 0.00 placeholder that SumQty fills in.
            Ad = New SqlClient.SqlDataAdapter("SELECT " & _
                            "ItemID,(Select " & itemname & " from Items where ItemID=ViewProfitItems.ItemID) as ItemName," & _
    "(Select " & GPname & " from MainData where MDCode=ViewProfitItems.MDCodeGroup)  as Groups," & _
                           "Round(sum(NetQuantity),2) as NetQuantity,Round(sum(NetTotal),2) as NetTotal,Round(sum(NetCostPriceTotal),2) as NetCostPriceTotal, Round(sum(Profit),2) as Profit,0.00 as Per " & _
                           " FROM ViewProfitItems where BranchID=" & BranchID & "" & str & "" & _
                           " Group By ItemID,MDCodeGroup" & str2, SqlConstring)
            If CmbItemNo.Text.Trim <> "" Then
                Ad.SelectCommand.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            End If
            If CmbItemName.Text.Trim <> "" Then
                Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing removes the previous rows, including the old summary rows, and keeps the
            ' table's columns for Fill to reuse.
            Tb.Clear()
            Ad.Fill(Tb, "ViewProfitItems")
            ' Percentages are set on every fetched row before the balance filter drops any of
            ' them.
            Call SumQty()
            ' CmbBalance keeps only certain rows: 1 keeps zero profit, 2 non-zero, 3 positive, 4
            ' zero or more, 5 negative, 6 zero or less. Fill leaves the rows Unchanged, so Delete
            ' only marks them and Count stays stable while the loop indexes the rows.
            If CmbBalance.SelectedIndex = 1 Then
                For a As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
                    If Val(Tb.Tables("ViewProfitItems").Rows(a).Item("Profit")) = 0 Then
                    Else
                        Tb.Tables("ViewProfitItems").Rows(a).BeginEdit()
                        Tb.Tables("ViewProfitItems").Rows(a).Delete()
                    End If
                Next
                ' Removes the rows marked Deleted, so the grid and ADDTotal see only the rows that
                ' were kept.
                Tb.Tables("ViewProfitItems").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 2 Then
                For a As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
                    If Val(Tb.Tables("ViewProfitItems").Rows(a).Item("Profit")) <> 0 Then
                    Else
                        Tb.Tables("ViewProfitItems").Rows(a).BeginEdit()
                        Tb.Tables("ViewProfitItems").Rows(a).Delete()
                    End If
                Next
                Tb.Tables("ViewProfitItems").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 3 Then
                For a As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
                    If Val(Tb.Tables("ViewProfitItems").Rows(a).Item("Profit")) > 0 Then
                    Else
                        Tb.Tables("ViewProfitItems").Rows(a).BeginEdit()
                        Tb.Tables("ViewProfitItems").Rows(a).Delete()
                    End If
                Next
                Tb.Tables("ViewProfitItems").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 4 Then
                For a As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
                    If Val(Tb.Tables("ViewProfitItems").Rows(a).Item("Profit")) >= 0 Then
                    Else
                        Tb.Tables("ViewProfitItems").Rows(a).BeginEdit()
                        Tb.Tables("ViewProfitItems").Rows(a).Delete()
                    End If
                Next
                Tb.Tables("ViewProfitItems").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 5 Then
                For a As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
                    If Val(Tb.Tables("ViewProfitItems").Rows(a).Item("Profit")) < 0 Then
                    Else
                        Tb.Tables("ViewProfitItems").Rows(a).BeginEdit()
                        Tb.Tables("ViewProfitItems").Rows(a).Delete()
                    End If
                Next
                Tb.Tables("ViewProfitItems").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 6 Then
                For a As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
                    If Val(Tb.Tables("ViewProfitItems").Rows(a).Item("Profit")) <= 0 Then
                    Else
                        Tb.Tables("ViewProfitItems").Rows(a).BeginEdit()
                        Tb.Tables("ViewProfitItems").Rows(a).Delete()
                    End If
                Next
                Tb.Tables("ViewProfitItems").AcceptChanges()
            End If
            ' Totals are added after binding, so the grid shows the two summary rows as well.
            DGVINVOICE.DataSource = Tb.Tables("ViewProfitItems")
            Call ADDTotal()
            ' Moves to the last row, which is the total row after ADDTotal.
            Call MoveRow()

            ' Clears the shared item code once results are shown, so later opens of this form
            ' start without a preselected item.
            ItemNo = ""

            Call MoveRow()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This runs and the wait form closes whether or not the query succeeded, because errors
        ' above are reported and not rethrown.
        Clsmain.DBOperation()
        FrmWait.Close()
    End Sub
    ''' <summary>
    ''' Makes the last grid row current, which scrolls the grid to it. Any failure is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Per = Profit*100/NetCostPriceTotal, rounded to 2 places; for example, a profit of 30 on a
    ''' cost of 120 gives 25. A zero cost gives 0.
    ''' </summary>
    Sub SumQty()

        For a As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
            If Val(Tb.Tables("ViewProfitItems").Rows(a).Item("NetCostPriceTotal")) = 0 Then
                Tb.Tables("ViewProfitItems").Rows(a).Item("Per") = 0
            Else
                Tb.Tables("ViewProfitItems").Rows(a).Item("Per") = Math.Round((Val(Tb.Tables("ViewProfitItems").Rows(a).Item("Profit")) * 100) / Val(Tb.Tables("ViewProfitItems").Rows(a).Item("NetCostPriceTotal")), 2)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Call Me.Close()
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call LoadDispaySearchAddItem()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' The header text uses the same date and time formatting as the query filter, and a part that
    ''' is not a valid date is left blank. The report gets Tb exactly as shown, summary rows
    ''' included.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim txtFrom As String = ""
            Dim txtTo As String = ""
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then txtFrom = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then txtTo = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            Dim strsearch As String = ""
            Dim strFileName As String = ""
            Dim txt As String = ""
            If currentLanguage = "ar-Sa" Then
                ' The Arabic and English layouts are separate report files in the application
                ' folder. With any other language, no file is chosen.
                strFileName = Application.StartupPath & "\ProfitItemsSum.rpt"
                txt = " تقرير أرباح الاصناف تجميعي من تاريخ : " & txtFrom & " إلى تاريخ :" & txtTo & ""
            ElseIf currentLanguage = "en-Us" Then
                strFileName = Application.StartupPath & "\ProfitItemsSumEng.rpt"
                txt = " Report Of Profit Items Summary From Date : " & txtFrom & " To Date : " & txtTo & ""
            End If
            Dim Rpt As New ClsReport()
            Call Rpt.SetvaluesForReport(strsearch, Tb, strFileName, "ViewProfitItems")
            Dim FrmMainReport As New FrmMainReport()
            FrmMainReport.GetValue(2, txt)
            FrmMainReport.Show()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Renumbers the Sr column from 1 every time rows are added. Numbering stops at the separator
    ''' row, so neither summary row gets a number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim a As Integer = 1
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If row.Cells("ItemName").Value.ToString <> "==========" Then
                        row.Cells("Sr").Value = a
                        a = a + 1
                    Else
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Marks positive percentages green and negative ones orange-red. A zero percentage keeps the
    ''' default style, and a cell that cannot be compared is left unchanged.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("Per").Value > 0 Then
                DGVINVOICE.Item(DGVINVOICE.Columns("Per").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.GreenYellow
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("Per").Value < 0 Then
                DGVINVOICE.Item(DGVINVOICE.Columns("Per").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.OrangeRed
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Permissions are read here, after Load has filled the combos, and the first query then runs
    ''' with the default filters when Show is enabled.
    ''' </summary>
    Private Sub FrmProfitItemsSum_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call SetThisFormPermissions()
        If BtnShow.Enabled = True Then
            Call LoadDispaySearchAddItem()
        End If
    End Sub

    ''' <summary>
    ''' Same Ctrl lookup pattern, applied to the salesman list. When that combo is locked, the user
    ''' cannot change it this way.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmGetSearchData As New FrmSearchData()
                With frmGetSearchData
                    .Frm = "26"
                    .ShowDialog()
                End With
                If Not frmGetSearchData.NOR = "0" Then
                    CmbNameSalesman.SelectedValue = frmGetSearchData.NOR
                End If
        End Select
    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same Ctrl lookup pattern, applied to the employee list, which feeds the EmployeeID condition
    ''' of the query.
    ''' </summary>
    Private Sub CmbEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmGetSearchData As New FrmSearchData()
                With frmGetSearchData
                    .Frm = "9"
                    .ShowDialog()
                End With
                If Not frmGetSearchData.NOR = "0" Then
                    CmbEmpName.SelectedValue = frmGetSearchData.NOR
                End If
        End Select
    End Sub

   
End Class
