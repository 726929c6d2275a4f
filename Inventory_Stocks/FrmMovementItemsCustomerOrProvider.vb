' Builds an item-movement report for the current branch and financial period, filtered by item
' group, company, class, item number range or name, customer, supplier and warehouse.
' FillGridAccount assembles the SQL text from the filter controls, and GetSum supplies per-item
' subqueries for the quantity columns. The result is filled into the shared DataSet Tb, after
' which SumQty computes Diff and Net in memory, ADDTotal appends a separator row and a totals row,
' and MoveRow selects the last row. BTNPRINTED hands the same Tb to the report viewer, so a print
' shows whatever the last fill left, appended rows included. Permissions are read on Shown before
' the first automatic fill, and the F7 and F5 shortcuts follow the same button states.
Imports Classes
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Office.Interop

Public Class FrmMovementItemsCustomerOrProvider
    ''' <summary>
    ''' Shared helper instance used for group lists, messages, settings, combo filling and the
    ''' closing DBOperation call.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Single DataSet holding the "ViewItemsMove" table; it is cleared and refilled by each
    ''' FillGridAccount and read again by SumQty, SumTotal, ADDTotal and BTNPRINTED.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' The adapter and command builder are kept as fields and replaced on every fill.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Uses three filter strings: NewFilter is appended to the outer query on Items, NewFilterd to
    ''' the AllInvoices header subquery, and NewFiltero to the AllInvoicesDetails subquery.
    ''' </summary>
    Private Sub FillGridAccount()
        ' The wait form is shown and DoEvents lets it paint before the blocking query; it is
        ' closed after the Try whether or not the fill failed.
        Dim Fr As New FrmPleaseWait : Fr.Show()
        Application.DoEvents()
        Try

            Dim NewFilter As String = ""

            Dim NewFilterd As String = ""
            Dim NewFiltero As String = ""
            Dim Orderd As String = ""

            Dim Group As String

            ' A SelectedValue of "0" means no restriction; otherwise the text returned by
            ' LoadTreeGroup is spliced directly into an IN list, so it must be a comma-separated
            ' list of codes.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Group = (Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2))
                NewFilter += " And MDCodeGroup  in (" + Group + ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Group = (Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6))
                NewFilter += " And MDCodeGroup1  in (" + Group + ") "
            End If
            ' @ClassID appears in the SQL only under this condition, and the parameter is added
            ' only under the matching check further down; the two checks must stay in step or the
            ' query references an undeclared variable.
            If CmbClass.SelectedValue = 0 Then
            Else
                NewFilter += "  And MDCodeGroup2=@ClassID"
            End If

            ' Both bounds give a Between range, while a single bound becomes an exact match:
            ' From=100 with To blank yields ItemID = @ItemFrom.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                NewFilter += " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                NewFilter += " And ItemID = @ItemFrom"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                NewFilter += " And ItemID = @ItemTo"
            End If

            ' The wildcards are concatenated inside SQL so the typed name stays a parameter; a
            ' match in either the Arabic or the English name column qualifies.
            If CmbItemName.Text.Trim <> "" Then
                NewFilter += "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If


            ' Customer and supplier conditions go into the invoice-header filter, and the
            ' warehouse condition goes into the detail-line filter.
            If CmbCustomerName.SelectedValue = "0" Then

            Else
                NewFilterd += " And PrCuID=@CustomerID"
            End If

            If CmbProviderName.SelectedValue = "0" Then

            Else
                NewFilterd += " And PrCuID=@ProviderID"
            End If

            If CmbWarehouse.SelectedValue = "0" Then

            Else
                NewFiltero += "  And WareHouseID=@WarehouseID"
            End If
            ' Keeps only items that have at least one detail line on an invoice of this branch,
            ' financial period and date range whose FrmValue is 9, 10, 12 or 13, under the same
            ' party and warehouse filters; items with no movement in the range are left out even
            ' if they have an opening quantity.
            NewFilter += " And  ItemID In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and DateGr>=@DateFrom and DateGr<=@DateTo and FinancialID=" & FinancialID & " and FrmValue in (9,10,12,13) " + NewFilterd + ")" + NewFiltero + ")"

            ' Chooses which name column is aliased as ItemName in the select; only the two
            ' language codes below are recognised.
            Dim ArabicEngName As String = ""
            If currentLanguage = "ar-Sa" Then
                ArabicEngName = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ArabicEngName = "ItemNameEng"
            End If

            ' The Order by is appended after the IN subquery so it ends the statement, and Orderd
            ' drives ROW_NUMBER, so column S counts rows in the displayed order.
            If CmbOrder.SelectedIndex = 0 Then
                NewFilter += " Order by ItemID"
                Orderd = "ItemID"

            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    NewFilter += " Order by ItemName"
                    Orderd = "ItemName"

                ElseIf currentLanguage = "en-Us" Then
                    NewFilter += " Order by ItemNameEng"
                    Orderd = "ItemNameEng"

                End If
            End If


            ' Diff and Net come back as 0.00 placeholders and are filled in by SumQty. Orderd and
            ' ArabicEngName must both be non-empty here, or the ROW_NUMBER and column text is
            ' invalid and the Catch shows the error with the grid unchanged.
            Ad = New SqlDataAdapter("select ROW_NUMBER() OVER(ORDER BY " & Orderd & ") as S,ItemID," & ArabicEngName & " as ItemName,Round(isnull((Select sum(QuantityIn) from Quantity where Quantity.ItemID=Items.ItemID and BranchID=" & BranchID & "),0),2) as OtyO, Round(" & GetSum(12) & "-" & GetSum(13) & ",2) as QtyIn,Round(" & GetSum(9) & "-" & GetSum(10) & ",2) as QtyOut , 0.00 as Diff,(isnull((select max(UnitPriceAverage) from UnitsItems where UnitsItems.ItemID=Items.ItemID and UnitsItems.UnitID=Items.MDCodeUnit and UnitsItems.BranchID=" & BranchID & "),0)) as PriceCost,0.00 as Net from Items where  ID<>0 " & NewFilter & "", SqlConstring)
            ' Every GetSum subquery and the outer filter share these parameters. The item, name
            ' and date parameters are added every time, and the optional ones are added only under
            ' the same "0" checks that put them into the SQL text.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            ' The dates are passed as the pickers' text rather than as DateTime values, so SQL
            ' Server converts them when comparing with DateGr.
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            If CmbClass.SelectedValue = 0 Then
            Else
                Ad.SelectCommand.Parameters.AddWithValue("@ClassID", CmbClass.SelectedValue)
            End If
            If CmbCustomerName.SelectedValue = "0" Then
            Else
                Ad.SelectCommand.Parameters.AddWithValue("@CustomerID", CmbCustomerName.SelectedValue)
            End If
            If CmbProviderName.SelectedValue = "0" Then
            Else
                Ad.SelectCommand.Parameters.AddWithValue("@ProviderID", CmbProviderName.SelectedValue)
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                Ad.SelectCommand.Parameters.AddWithValue("@WarehouseID", CmbWarehouse.SelectedValue)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Clear removes the previous result, including the separator and totals rows appended
            ' by ADDTotal, so repeated fills do not pile up rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewItemsMove")
            ' SumQty must run after Fill and before ADDTotal, because the Diff and Net totals sum
            ' the values SumQty writes into each row.
            SumQty()
            DGVINVOICE.DataSource = Tb.Tables("ViewItemsMove")
            ' The summary rows are added after binding; since the grid shows the same table, they
            ' appear as its last two rows.
            ADDTotal()
            MoveRow()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs after both the success path and the Catch.
        Clsmain.DBOperation()
        Fr.Close()
    End Sub

    ''' <summary>
    ''' After a fill the last grid row is the totals row, so this puts the current cell on the
    ''' ItemID column of that row; any error is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", (DGVINVOICE.Rows.Count - 1))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' For each row, Diff = OtyO (the branch's summed QuantityIn, with no date filter) + QtyIn −
    ''' QtyOut, and Net = PriceCost × Diff, both rounded to 2 places. For example, OtyO 10, QtyIn 5
    ''' and QtyOut 3 give Diff 12, and a PriceCost of 2.5 then gives Net 30.
    ''' </summary>
    Public Sub SumQty()
        For I As Integer = 0 To Tb.Tables("ViewItemsMove").Rows.Count - 1
            Tb.Tables("ViewItemsMove").Rows(I).Item("Diff") = Math.Round(Val(Tb.Tables("ViewItemsMove").Rows(I).Item("OtyO")) + Val(Tb.Tables("ViewItemsMove").Rows(I).Item("QtyIn")) - Val(Tb.Tables("ViewItemsMove").Rows(I).Item("QtyOut")), 2)
            Tb.Tables("ViewItemsMove").Rows(I).Item("Net") = Math.Round(Val(Tb.Tables("ViewItemsMove").Rows(I).Item("PriceCost")) * Val(Tb.Tables("ViewItemsMove").Rows(I).Item("Diff")), 2)
        Next
    End Sub

    ''' <summary>
    ''' Returns SQL text for a correlated subquery, not a number, and the caller embeds it in the
    ''' select. Each detail line counts (Quantity+QuantityBouns)*QuantityFull, so 4 units plus 1
    ''' bonus at QuantityFull 12 contributes 60. The caller builds QtyIn as GetSum(12)−GetSum(13)
    ''' and QtyOut as GetSum(9)−GetSum(10). Any other NoR leaves the result Nothing.
    ''' </summary>
    Public Function GetSum(ByVal NoR As String)
        Dim NewFilterd As String = ""
        Dim NewFilterp As String = ""
        Dim NewFiltero As String = ""

        If CmbCustomerName.SelectedValue = "0" Then

        Else
            NewFilterd += "  And PrCuID=@CustomerID"
        End If

        If CmbProviderName.SelectedValue = "0" Then

        Else
            NewFilterp += "  And PrCuID=@ProviderID"
        End If

        If CmbWarehouse.SelectedValue = "0" Then

        Else
            NewFiltero += "  And WareHouseID=@WarehouseID"
        End If

        ' Codes 12 and 13 are filtered by the selected supplier and codes 9 and 10 by the selected
        ' customer, while the warehouse filter applies to the detail lines in both cases.
        If NoR = 12 Or NoR = 13 Then
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValue =" & NoR & "  and DateGr>=@DateFrom and DateGr<=@DateTo " & NewFilterp & " )" & NewFiltero & ")"
        End If
        If NoR = 9 Or NoR = 10 Then
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValue =" & NoR & "  and DateGr>=@DateFrom and DateGr<=@DateTo " & NewFilterd & " )" & NewFiltero & ")"
        End If

    End Function

    ''' <summary>
    ''' Sums one column of the result table with DataTable.Compute. An empty table yields DBNull,
    ''' which Val turns into 0, and any other error also returns 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewItemsMove").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a separator row marked with "=====" and zeros, then a totals row labelled by the
    ''' "TotalN" message. The totals are computed after the separator is added, so it contributes 0
    ''' to them. The PriceCost total is the plain sum of the per-item cost column. An exception
    ''' stops silently, keeping whatever rows were already added.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim DRow As DataRow
            DRow = Tb.Tables("ViewItemsMove").NewRow
            DRow("ItemID") = "====="
            DRow("ItemName") = "======="
            DRow("QtyIn") = 0
            DRow("QtyOut") = 0
            DRow("Diff") = 0
            DRow("PriceCost") = 0
            DRow("Net") = 0
            Tb.Tables("ViewItemsMove").Rows.Add(DRow)
            DRow = Tb.Tables("ViewItemsMove").NewRow
            DRow("ItemName") = Clsmain.GetMsg("TotalN")
            DRow("QtyIn") = SumTotal("QtyIn")
            DRow("QtyOut") = SumTotal("QtyOut")
            DRow("Diff") = SumTotal("Diff")
            DRow("PriceCost") = SumTotal("PriceCost")
            DRow("Net") = SumTotal("Net")

            Tb.Tables("ViewItemsMove").Rows.Add(DRow)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detailed movement form for the double-clicked item. The separator row is skipped
    ''' by its marker, and the totals row, whose ItemID is empty, is skipped by the empty check.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "" AndAlso DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "=====" Then
                ' The item is handed over through ItemNo rather than through a constructor
                ' argument, so it is assigned before the form is created and shown.
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                Dim Frm As New FrmMovementItems
                Frm.MdiParent = Me.MdiParent

                Frm.Show()
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Sets the default start date from the "D" setting and the ItemID ordering, and fills the
    ''' combos before Shown triggers the first fill.
    ''' </summary>
    Private Sub FrmMovementItemsCustomerOrProvider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbOrder.SelectedIndex = 0
        FillComboBoxes()
    End Sub


    ''' <summary>
    ''' The item-number boxes switch the keyboard to English on focus.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F1 opens the search dialog in mode "4" and copies the chosen number into the box; On Error
    ''' Resume Next lets a failed lookup pass silently.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F1
                Dim FrmSearchDataNAME As New BasicData.FrmSearchData
                FrmSearchDataNAME.Frm = "4"
                FrmSearchDataNAME.ShowDialog()
                CmbItemFromNo.Text = FrmSearchDataNAME.NOR
        End Select
    End Sub

    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F1
                Dim FrmSearchDataNAME As New BasicData.FrmSearchData
                FrmSearchDataNAME.Frm = "4"
                FrmSearchDataNAME.ShowDialog()
                CmbItemToNo.Text = FrmSearchDataNAME.NOR
        End Select

    End Sub

    ''' <summary>
    ''' The same search mode as the item-number boxes, but the chosen name (NAMER) is copied instead
    ''' of the number.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F1
                Dim FrmSearchDataNAME As New BasicData.FrmSearchData
                FrmSearchDataNAME.Frm = "4"
                FrmSearchDataNAME.ShowDialog()
                CmbItemName.Text = FrmSearchDataNAME.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' For the combo searches, a returned NOR of "0" leaves the current selection unchanged.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F1
                Dim FrmSearchDataNAME As New BasicData.FrmSearchData
                FrmSearchDataNAME.Frm = "10"
                FrmSearchDataNAME.ShowDialog()
                If FrmSearchDataNAME.NOR <> "0" Then
                    CmbGroups.SelectedValue = FrmSearchDataNAME.NOR
                End If
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F1
                Dim FrmSearchDataNAME As New BasicData.FrmSearchData
                FrmSearchDataNAME.Frm = "11"
                FrmSearchDataNAME.ShowDialog()
                If FrmSearchDataNAME.NOR <> "0" Then
                    CmbClass.SelectedValue = FrmSearchDataNAME.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F1
                Dim FrmSearchDataNAME As New BasicData.FrmSearchData
                FrmSearchDataNAME.Frm = "13"
                FrmSearchDataNAME.ShowDialog()
                If FrmSearchDataNAME.NOR <> "0" Then
                    CmbCompany.SelectedValue = FrmSearchDataNAME.NOR
                End If
        End Select

    End Sub

    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F1
                Dim FrmSearchDataNAME As New BasicData.FrmSearchData
                FrmSearchDataNAME.Frm = "14"
                FrmSearchDataNAME.ShowDialog()
                If FrmSearchDataNAME.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = FrmSearchDataNAME.NOR
                End If
        End Select

    End Sub


    ''' <summary>
    ''' Each combo is filled through filldataset and then set to SelectedValue 0, which the filters
    ''' treat as no restriction.
    ''' </summary>
    Public Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim DS As New DataSet
        Dim SQL As String
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, DS, SQL, "1")
        CmbGroups.SelectedValue = 0

        Dim DS3 As New DataSet
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, DS, SQL, "1")
        CmbClass.SelectedValue = 0

        Dim DS1 As New DataSet
        ' Customers and suppliers come from the same table, split by FrmValueCust 0 and 1 and
        ' limited to the current branch.
        SQL = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, DS1, SQL, "1")
        CmbCustomerName.SelectedValue = 0


        Dim DS5 As New DataSet
        SQL = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbProviderName, DS5, SQL, "1")
        CmbProviderName.SelectedValue = 0

        Dim DS2 As New DataSet
        SQL = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Clsmain.filldataset(CmbWarehouse, DS2, SQL, "1")
        CmbWarehouse.SelectedValue = 0

        Dim DSSS3 As New DataSet
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, DSSS3, SQL, "1")
        CmbCompany.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Enables Show and Print according to the user's permission string; the shortcut keys and the
    ''' automatic fill on Shown both check these enabled states.
    ''' </summary>
    Private Sub SetThisFormPermissions()

        Dim ObjClsPermissions As New ClsPermissions
        BtnShow.Enabled = ObjClsPermissions.HasPermission(PermissionString, 334)
        BtnPrint.Enabled = ObjClsPermissions.HasPermission(PermissionString, 335)

    End Sub

    ''' <summary>
    ''' Enter is turned into Tab, F7 fills the grid, F5 prints and Escape closes the form. No value
    ''' is returned, so the function gives False and the key still goes through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.F7 Then If BtnShow.Enabled = True Then FillGridAccount() Else Exit Function
        If keyData = Keys.F5 Then If BtnPrint.Enabled = True Then BTNPRINTED() Else Exit Function
        If keyData = Keys.Escape Then Me.Close()
    End Function

    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F1
                Dim FrmSearchDataNAME As New BasicData.FrmSearchData
                FrmSearchDataNAME.Frm = "20"
                FrmSearchDataNAME.ShowDialog()
                If FrmSearchDataNAME.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = FrmSearchDataNAME.NOR
                End If
        End Select
    End Sub

    Private Sub CmbProviderName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbProviderName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F1
                Dim FrmSearchDataNAME As New BasicData.FrmSearchData
                FrmSearchDataNAME.Frm = "21"
                FrmSearchDataNAME.ShowDialog()
                If FrmSearchDataNAME.NOR <> "0" Then
                    CmbProviderName.SelectedValue = FrmSearchDataNAME.NOR
                End If
        End Select
    End Sub

    Private Sub BtnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub FrmMovementItemsCustomerOrProvider_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The permission string is read here, after Load has filled the combos, and the first fill
        ' runs only when Show is permitted.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then
            FillGridAccount()
        End If
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the Arabic or English report file and builds a title from the date range and any
    ''' selected customer or supplier, then passes Tb with its separator and totals rows to the
    ''' report form. Any error is swallowed.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim NewFilter As String = ""
            Dim Path As String = ""
            Dim rptTitle As String = ""
            If currentLanguage = "ar-Sa" Then
                Path = Application.StartupPath & "\MovementItemsCustomerProvider.rpt"
                rptTitle = " من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                If CmbCustomerName.SelectedValue <> 0 Then
                    rptTitle += " , أسم العميل :  " & CmbCustomerName.Text
                End If
                If CmbProviderName.SelectedValue <> 0 Then
                    rptTitle += " , أسم المورد :  " & CmbProviderName.Text
                End If

            ElseIf currentLanguage = "en-Us" Then
                Path = Application.StartupPath & "\MovementItemsCustomerProvidereng.rpt"
                rptTitle = " From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                If CmbCustomerName.SelectedValue <> 0 Then
                    rptTitle += " , Customer Name :  " & CmbCustomerName.Text
                End If
                If CmbProviderName.SelectedValue <> 0 Then
                    rptTitle += " , Supplier Name :  " & CmbProviderName.Text
                End If
            End If
            Dim Rpt As New Reports.ClsReport
            Rpt.SetvaluesForReport("", Tb, Path, "ViewItemsMove")
            Dim ObjFrm As New Reports.FrmMainReport
            ObjFrm.GetValue(2, rptTitle)
            ObjFrm.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' The name box switches the keyboard to match the interface language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

End Class
