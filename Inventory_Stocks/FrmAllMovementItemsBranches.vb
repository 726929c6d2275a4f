' Builds a per-branch report of one item filter's stock movement and shows it in a grid or a
' report. FillGridAccount sends one SELECT over the branch rows of BranchsAndWarehouse. GetSum
' makes each quantity column a correlated subquery built from the current filter combos. The
' result goes into table "ViewItemsMove1" of the shared DataSet Tb. SumQty then fills each row's
' Diff, ADDTotal appends a separator row and a totals row, and the grid binds to the table.
' BTNPRINTED passes that same filled DataSet to a report without querying again, so the form must
' be shown first.
Imports System.Data
Imports System.Data.SqlClient
Public Class FrmAllMovementItemsBranches
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Kept for the life of the form and cleared before each fill. The report reads whatever the
    ''' last fill left in it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' Set from the cost permission in SetThisFormPermissions and passed to the report form when
    ''' printing.
    ''' </summary>
    Dim CostHide As Boolean = True
    Dim ClsPer As New Classes.ClsPermissions
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the grid for the current filters while a wait form is open. Any error is shown in a
    ''' message box, and the wait form still closes.
    ''' </summary>
    Private Sub FillGridAccount()
        Dim frm_W As New Classes.FrmPleaseWait
        frm_W.Show()
        Application.DoEvents()
        Try
            Dim BranchName As String = ""
            Dim Branch As String = ""
            ' Picks the Arabic or English branch name column for the BranchName alias, based on
            ' the UI language.
            If currentLanguage = "ar-Sa" Then
                BranchName = "BWBrWaName"
            ElseIf currentLanguage = "en-Us" Then
                BranchName = "BWBrWaNameEng"
            End If


            ' A selected value of "0" means all branches. Any other value restricts the outer
            ' query to that BWCode.
            If CmbBranchName.SelectedValue = "0" Then
            Else
                Branch = Branch & "  And BWCode=" & CmbBranchName.SelectedValue & ""
            End If

            Dim FromDTi, ToDTi As String
            ' Date mask text and time text are joined with one space so they line up with the
            ' DateGr + ' ' + TimeIN expression that GetSum compares against.
            FromDTi = DTFrom.Text + " " + FromTime.Text
            ToDTi = DTTo.Text + " " + ToTime.Text

            ' Each movement column is the text returned by GetSum for one invoice FrmValue code,
            ' and some columns add or subtract several codes. For example, QtyP is GetSum(12)
            ' minus GetSum(13), and EditA is GetSum(1) plus GetSum(7). Diff starts as 0.00 and
            ' SumQty computes it on the client. The item number and item name filters are also
            ' echoed as ItemID and ItemName columns on every row.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(Order By BwCodeID) as Sr,BwCodeID as BranchIDR, " & BranchName & " as BranchName,@ItemFromNo as ItemID,@ItemName as ItemName," & GetSum(0) & " as OtyO, " & GetSum(12) & "-" & GetSum(13) & " as QtyP," & GetSum(6) & " as QtyInR," & GetSum(1) & "+" & GetSum(7) & " as EditA," & GetSum(3) & "+" & GetSum(24) & "+" & GetSum(25) & "+" & GetSum(30) & " as QtyIn," & GetSum(9) & "-" & GetSum(10) & " as QtyS," & GetSum(5) & " as QtyInT," & GetSum(2) & "+" & GetSum(8) & " as EditS, " & GetSum(4) & "+" & GetSum(23) & "+" & GetSum(26) & "+" & GetSum(31) & " as QtyOut,0.00 as Diff from BranchsAndWarehouse where BWType=0 " & Branch & "  Order By BwCodeID", SqlConstring)
            ' All five parameters are always added, even when GetSum left them out of the SQL,
            ' because the same command text may or may not reference them.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@FromDTi", FromDTi)
            Ad.SelectCommand.Parameters.AddWithValue("@ToDTi", ToDTi)

            cmd = New SqlCommandBuilder(Ad)
            ' Clearing removes the previous result, including its separator and totals rows, so a
            ' rerun does not stack totals.
            Tb.Clear()
            Ad.Fill(Tb, "ViewItemsMove1")

            ' Must run before ADDTotal so that SumTotal("Diff") adds up the computed differences
            ' rather than the 0.00 placeholders.
            SumQty()
            DGVINVOICE.DataSource = (Tb.Tables("ViewItemsMove1"))
            Call ADDTotal()
            MoveRow()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs after a failed fill too, because the Catch above handles every error.
        Clsmain.DBOperation()
        frm_W.Close()
    End Sub
    ''' <summary>
    ''' Moves the grid's current cell to the last row, which after ADDTotal is the totals row.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Errors are swallowed here. Setting CurrentCell throws if the BranchName column
                ' cannot hold the current cell, for example when it is hidden.
                DGVINVOICE.CurrentCell = DGVINVOICE("BranchName", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetThisFormPermissions()
        CostHide = ClsPer.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices)

        ' Without permission 402 the branch combo is locked, so the user stays on the branch that
        ' FillComboBoxes preselected.
        If ClsPer.HasPermission(PermissionString, 402) = False Then
            CmbBranchName.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' For each data row, Diff = OtyO + QtyP + QtyInR + EditA + QtyIn − QtyS − QtyInT − QtyOut −
    ''' EditS, rounded to 2 places. For example, OtyO 10, QtyP 5, QtyIn 2, QtyS 4 and QtyOut 1 give
    ''' a Diff of 12.
    ''' </summary>
    Public Sub SumQty()
        Dim iRow As Integer
        For iRow = 0 To Tb.Tables("ViewItemsMove1").Rows.Count - 1
            Tb.Tables("ViewItemsMove1").Rows(iRow).Item("Diff") = Math.Round(Val(Tb.Tables("ViewItemsMove1").Rows(iRow).Item("OtyO")) + Val(Tb.Tables("ViewItemsMove1").Rows(iRow).Item("QtyP")) + Val(Tb.Tables("ViewItemsMove1").Rows(iRow).Item("QtyInR")) + Val(Tb.Tables("ViewItemsMove1").Rows(iRow).Item("EditA")) + Val(Tb.Tables("ViewItemsMove1").Rows(iRow).Item("QtyIn")) - Val(Tb.Tables("ViewItemsMove1").Rows(iRow).Item("QtyS")) - Val(Tb.Tables("ViewItemsMove1").Rows(iRow).Item("QtyInT")) - Val(Tb.Tables("ViewItemsMove1").Rows(iRow).Item("QtyOut")) - Val(Tb.Tables("ViewItemsMove1").Rows(iRow).Item("EditS")), 2)
        Next
    End Sub

    ''' <summary>
    ''' Returns SQL text for one column: a rounded correlated subquery keyed on
    ''' BranchsAndWarehouse.BWCode, chosen by the code NoR. Each code that FillGridAccount passes
    ''' has a branch below. isnull(...,0) makes a branch with no matching rows yield 0 rather than
    ''' NULL, which would otherwise turn the whole added or subtracted column expression into NULL.
    ''' </summary>
    Public Function GetSum(ByVal NoR As String)
        Dim Retn As Object

        Dim InvoiceType1 As String = ""
        Dim InvoiceType2 As String = ""
        Dim Invoice As String = ""
        Dim ItCust As String = ""
        Dim Item As String = ""

        ' The customer filter only reaches codes 9 and 10, and the provider filter only reaches
        ' codes 12 and 13. Both compare against PrCuID on AllInvoices.
        If CmbCustomerName.SelectedValue = "0" Then
        Else
            InvoiceType1 = InvoiceType1 & "  And PrCuID=" & CmbCustomerName.SelectedValue & ""
        End If
        If CmbProviderName.SelectedValue = "0" Then
        Else
            ItCust = ItCust & "  And PrCuID=" & CmbProviderName.SelectedValue & ""
        End If
        ' "/  /" is how an empty date mask reads, so the date range applies only when both dates
        ' are filled in.
        If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
            Invoice = Invoice & " And DateGr +' '+ TimeIN  BETWEEN @FromDTi AND @ToDTi"
        End If
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            ' The text returned by LoadTreeCostCenter is placed directly inside the IN list.
            Dim InvoiceCostC As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            Dim InvoiceCostCT As String = " And CostCenterID  in (" & InvoiceCostC & ") "
            Invoice = Invoice & InvoiceCostCT
        End If
        If CmbNameSalesman.SelectedValue = "0" Then
        Else
            Invoice = Invoice & " And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
        End If
        If CmbGroups.SelectedValue = "0" Then
        Else
            Dim ItGr As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
            Item = Item & " And MDCodeGroup  in (" & ItGr & ") "
        End If
        If CmbCompany.SelectedValue = "0" Then
        Else
            Dim CompanyC As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
            Item = Item & " And MDCodeGroup1  in (" & CompanyC & ") "
        End If

        ' With both item numbers the filter is a range. With only one of them it is an equality on
        ' that number. With neither there is no item-number filter.
        If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
            Item = Item & " And ItemID Between @ItemFromNo and @ItemToNo"
        ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
            Item = Item & " And ItemID = @ItemFromNo"
        ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
            Item = Item & " And ItemID = @ItemToNo"
        End If
        If CmbItemName.Text.Trim <> "" Then
            Item = Item & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
        End If
        ' Index 0 means all types, so the stored TypeItems value is the combo index minus one.
        If CmbType.SelectedIndex <> 0 Then
            Item = Item & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
        End If

        If CmbClass.SelectedValue <> 0 Then
            Item = Item & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
        End If

        ' Index 0 applies no filter, index 1 selects StatsItems 0, and index 2 selects StatsItems
        ' 1.
        If CmbStats.SelectedIndex = 1 Then
            Item = Item & "  And StatsItems = 0"
        ElseIf CmbStats.SelectedIndex = 2 Then
            Item = Item & "  And StatsItems = 1"
        End If

        ' Every item-property condition so far is wrapped into one ItemID subquery over Items. "ID
        ' <>0" gives the appended " And ..." clauses something to follow.
        If Item <> "" Then
            Item = " And ItemID in (Select ItemID from Items where ID <>0 " & Item & ")"
        End If
        ' The warehouse filter is added after the wrap, so it tests the WarehouseID of the detail
        ' or Quantity rows, not of Items.
        If CmbWarehouse.SelectedValue <> "0" Then
            Item = Item & " And WarehouseID=" & CmbWarehouse.SelectedValue & ""
        End If
        ' Quantities are (Quantity + QuantityBouns) * QuantityFull summed over detail rows. The
        ' invoice-level filters sit inside the AllInvoices subquery, and the item filters are
        ' applied to the detail rows outside it.
        If NoR = 12 Or NoR = 13 Then
            Retn = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where   AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=BranchsAndWarehouse.BWCode and FrmValue =" & NoR & " " & ItCust & "" & Invoice & " )" & Item & "),2)"
        End If
        ' Codes 9 and 10 also skip detail rows whose WarehouseID is 0.
        If NoR = 9 Or NoR = 10 Then
            Retn = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where   AllInvoicesDetails.WarehouseID<>0 and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=BranchsAndWarehouse.BWCode and  FrmValue =" & NoR & "  " & InvoiceType1 & "" & Invoice & " )" & Item & "),2)"
        End If
        If NoR = 1 Or NoR = 2 Or NoR = 3 Or NoR = 4 Or NoR = 5 Or NoR = 6 Or NoR = 24 Then
            Retn = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where   AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=BranchsAndWarehouse.BWCode and  FrmValue =" & NoR & " " & Invoice & " )" & Item & "),2)"
        End If

        ' Codes 7 and 8 both read FrmValue 7 invoices and split the rows by the sign of
        ' -Quantity+QuantityBouns, without multiplying by QuantityFull. Code 7 sums the
        ' non-negative values. Code 8 sums the negative values and negates the total, so it comes
        ' out positive. For example, row values 3 and -2 give 3 for code 7 and 2 for code 8.
        If NoR = 7 Then
            Retn = "Round((Select isnull(SUM(-Quantity+QuantityBouns),0)  from  AllInvoicesDetails where (-Quantity+QuantityBouns)>=0 and   AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=BranchsAndWarehouse.BWCode and  FrmValue =7 " & Invoice & " )" & Item & "),2)"
        End If
        If NoR = 8 Then
            Retn = "Round((Select -isnull(SUM(-Quantity+QuantityBouns),0)  from  AllInvoicesDetails where (-Quantity+QuantityBouns)<0 and   AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=BranchsAndWarehouse.BWCode and  FrmValue =7 " & Invoice & " )" & Item & "),2)"
        End If

        If NoR = 23 Then
            Retn = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where   AllInvoicesDetails.ProductItem<>'0' and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=BranchsAndWarehouse.BWCode and  FrmValue =" & NoR & "  " & Invoice & " )" & Item & "),2)"
        End If
        ' Code 25 adds FrmValue 25 rows whose ProductItem is '0' to FrmValue 26 or 28 rows whose
        ' ProductItem is not '0'. Code 26 below is the mirror: 26/28 rows with ProductItem '0'
        ' plus 25 rows with ProductItem not '0'.
        If NoR = 25 Then
            Retn = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where   AllInvoicesDetails.ProductItem='0'  and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=BranchsAndWarehouse.BWCode and  FrmValue =25 " & Invoice & " )" & Item & ")+(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where   AllInvoicesDetails.ProductItem<>'0'  and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=BranchsAndWarehouse.BWCode and  FrmValue In (26,28) " & Invoice & " )" & Item & "),2)"
        End If
        If NoR = 26 Then
            Retn = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where   AllInvoicesDetails.ProductItem='0'  and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=BranchsAndWarehouse.BWCode and  FrmValue in (26,28) " & Invoice & " )" & Item & ")+(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where   AllInvoicesDetails.ProductItem<>'0'  and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=BranchsAndWarehouse.BWCode and  FrmValue =25 " & Invoice & " )" & Item & "),2)"
        End If
        ' Code 0 reads QuantityIn from the Quantity table for the branch. Only the item and
        ' warehouse filters apply; there is no date, cost centre or salesman filter.
        If NoR = 0 Then
            Retn = "Round((select isnull(sum(QuantityIn),0) from Quantity where BranchID=BranchsAndWarehouse.BWCode " & Item & "),2)"
        End If

        ' Codes 30 and 31 count only detail rows whose OfferItem is not '0'.
        If NoR = 30 Then
            Retn = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where  AllInvoicesDetails.OfferItem<>'0' and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where  BranchID=BranchsAndWarehouse.BWCode and  FrmValue =30  " & Invoice & " )" & Item & "),2)"
        End If

        If NoR = 31 Then
            Retn = "Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where  AllInvoicesDetails.OfferItem<>'0' and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where  BranchID=BranchsAndWarehouse.BWCode and  FrmValue =31 " & Invoice & " )" & Item & "),2)"
        End If
        Return Retn
    End Function
    ''' <summary>
    ''' Sums one column of the result table and rounds to 2 places. Any Compute failure yields 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Dim Total As Object
        Try
            Total = Math.Round(Val(Tb.Tables("ViewItemsMove1").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)
        Catch ex As Exception
            Total = 0
        End Try
        Return Total
    End Function

    ''' <summary>
    ''' Appends a separator row of zeros and then a totals row. The separator is added before the
    ''' sums are taken, so its zeros leave the totals unchanged. Sr, BranchIDR and ItemID stay empty
    ''' on both rows. Errors are swallowed, so a failure here leaves the data rows without totals.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim dr As DataRow = Nothing
            dr = Tb.Tables("ViewItemsMove1").NewRow
            dr.Item("BranchName") = "======="
            dr.Item("OtyO") = 0
            dr.Item("QtyIn") = 0
            dr.Item("QtyOut") = 0
            dr.Item("QtyP") = 0
            dr.Item("QtyS") = 0
            dr.Item("EditS") = 0
            dr.Item("EditA") = 0
            dr.Item("QtyInT") = 0
            dr.Item("QtyInR") = 0
            dr.Item("Diff") = 0
            Tb.Tables("ViewItemsMove1").Rows.Add(dr)
            dr = Tb.Tables("ViewItemsMove1").NewRow
            dr.Item("BranchName") = Clsmain.GetMsg("TotalN")
            dr.Item("QtyIn") = SumTotal("QtyIn")
            dr.Item("QtyOut") = SumTotal("QtyOut")
            dr.Item("OtyO") = SumTotal("OtyO")
            dr.Item("QtyP") = SumTotal("QtyP")
            dr.Item("QtyS") = SumTotal("QtyS")
            dr.Item("EditS") = SumTotal("EditS")
            dr.Item("EditA") = SumTotal("EditA")
            dr.Item("QtyInT") = SumTotal("QtyInT")
            dr.Item("QtyInR") = SumTotal("QtyInR")
            dr.Item("Diff") = SumTotal("Diff")
            Tb.Tables("ViewItemsMove1").Rows.Add(dr)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Pressing Ctrl opens the search dialog. Its returned NOR is applied only when it is not "0",
    ''' which is treated as nothing chosen. The other combo KeyUp handlers follow the same pattern
    ''' with their own search type.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "16"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbBranchName.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Index 0 on the type and stats combos means no filter. The combos are filled here, on Load,
    ''' before Shown runs the first query.
    ''' </summary>
    Private Sub FrmAllMovementItemsBranches_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        Call FillComboBoxes()
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the UI language while the item name box has focus.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Call SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            Call SetKeyboardLanguage("en")
        End If
    End Sub

    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the search result's NOR into the item-from box unconditionally, with no "0" check.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                CmbItemFromNo.Text = frm.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Takes the item's name (NAMER) rather than its number from the search dialog.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                Me.CmbItemName.Text = frm.NAMER
        End Select
    End Sub

    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "10"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbGroups.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "11"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbClass.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "13"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbCompany.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "14"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbWarehouse.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "20"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbCustomerName.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbProviderName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbProviderName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "21"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbProviderName.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "26"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbNameSalesman.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "1"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbCostCenter.SelectedValue = frm.NOR
                End If
                ' Focus goes back to the cost centre combo whether or not a value was chosen.
                Me.CmbCostCenter.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Loads every filter combo from the same DataSet, with 0 selected to mean "all". The exception
    ''' is the branch combo, which starts on the logged-in BranchID.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Ds As New DataSet
        Dim Str As String

        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Ds, Str, "1")
        CmbGroups.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Ds, Str, "1")
        CmbClass.SelectedValue = 0

        Str = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, Ds, Str, "1")
        Me.CmbBranchName.SelectedValue = CInt(BranchID)

        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where  FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, Ds, Str, "1")
        CmbCustomerName.SelectedValue = 0

        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where  FrmValueCust=1"
        Clsmain.filldataset(CmbProviderName, Ds, Str, "1")
        CmbProviderName.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Ds, Str, "1")
        CmbCompany.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5"
        Clsmain.filldataset(CmbCostCenter, Ds, Str, "1")
        CmbCostCenter.SelectedValue = 0
        ' A nonzero CostCenterPosID locks the cost centre filter to that value, so GetSum always
        ' adds the cost centre clause. The salesman block below does the same with SalesmanPosID.
        If Not CostCenterPosID = "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        Str = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouse, Ds, Str, "1")
        CmbWarehouse.SelectedValue = 0

        Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo"
        Clsmain.filldataset(CmbNameSalesman, Ds, Str, "1")
        CmbNameSalesman.SelectedValue = 0
        If Not SalesmanPosID = "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab, F7 runs the query and F5 prints, each only while its button is
    ''' enabled, and Escape closes the form. No value is returned, so the result is False and every
    ''' key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridAccount()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' PermissionString must be loaded before SetThisFormPermissions reads it, and permissions are
    ''' applied before the first fill runs.
    ''' </summary>
    Private Sub FrmAllMovementItemsBranches_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call SetThisFormPermissions()
        Call FillGridAccount()
    End Sub

    ''' <summary>
    ''' Stores the passed item number in the shared ItemNo and returns nothing.
    ''' </summary>
    Function GetItem(ByVal ItemR As String)
        ItemNo = ItemR
    End Function
    Private Sub BtnPrint_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints the rows already in Tb, including the separator and totals rows, using the Arabic or
    ''' English report file chosen by language. The header dates are blank unless both date masks
    ''' are filled. The table name passed to the report must match the one used by FillGridAccount.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim FromDate, FromDTi, ToDTi As String
            FromDate = ""

            FromDTi = ""
            ToDTi = ""

            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                FromDTi = DTFrom.Text + " " + FromTime.Text
                ToDTi = DTTo.Text + " " + ToTime.Text
            End If


            Dim RPath As String = ""
            Dim Header As String = ""

            If currentLanguage = "ar-Sa" Then
                RPath = Application.StartupPath & "\InventoryMovementItemsBranch.rpt"

                Header = " تقرير حركة الاصناف تحليلي من تاريخ : " & FromDTi & " إلى تاريخ : " & ToDTi & ""
            ElseIf currentLanguage = "en-Us" Then
                RPath = Application.StartupPath & "\InventoryMovementItemsBranchEng.rpt"

                Header = " Report Of Movements Items Analytical From Date : " & FromDTi & " To Date : " & ToDTi & ""
            End If


            Dim Rpr As New Reports.ClsReport
            Rpr.SetvaluesForReport("", Tb, RPath, "ViewItemsMove1")
            Dim frm As New Reports.FrmMainReport
            frm.GetValueHi(2, Header, CostHide)
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same as the item-from handler, but fills the item-to box.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                CmbItemToNo.Text = frm.NOR
        End Select
    End Sub
End Class
