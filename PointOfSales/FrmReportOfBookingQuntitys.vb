Imports Classes.ClsClasses
Imports System.Data.SqlClient
Imports Classes

Public Class FrmReportOfBookingQuntitys

    Dim Clsmain As New ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    ''' <summary>
    ''' DeliveryID is not a field of this form, so clearing it on close keeps an invoice filter set
    ''' through GetInvo from carrying into the next run of this report. FillGridSearch adds that
    ''' filter whenever the value is not empty.
    ''' </summary>
    Private Sub FrmReportOfDeliveryQuntirys_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DeliveryID = ""
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "4" and copies both the number and the name
    ''' back. Under On Error Resume Next, a failing line is skipped and the next one still runs.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim item As New BasicData.FrmSearchData
                item.Frm = "4"
                item.ShowDialog()
                CmbItemNo.Text = item.NOR
                CmbItemName.Text = item.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' This is the same lookup as CmbItemNo_KeyUp, so the search can start from either combo. There
    ''' is no "0" check here, so whatever NOR and NAMER hold after the dialog is written into both
    ''' boxes.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim item As New BasicData.FrmSearchData
                item.Frm = "4"
                item.ShowDialog()
                CmbItemNo.Text = item.NOR
                CmbItemName.Text = item.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' A returned "0" leaves the current company selection unchanged.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SR As New BasicData.FrmSearchData
                SR.Frm = "13"
                SR.ShowDialog()
                If SR.NOR <> "0" Then
                    CmbCompany.SelectedValue = SR.NOR
                End If
        End Select
    End Sub


    ''' <summary>
    ''' The customer lookup uses dialog mode "20". As with the company lookup, "0" means nothing was
    ''' picked.
    ''' </summary>
    Private Sub CmbCustomerName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim item As New BasicData.FrmSearchData
                item.Frm = "20"
                item.ShowDialog()
                If item.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = item.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Salesman lookup. If SalesmanPosID locked the combo in FillComboBoxes, the combo cannot be
    ''' focused, so this key handler does not run.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SR As New BasicData.FrmSearchData
                SR.Frm = "26"
                SR.ShowDialog()
                If SR.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = SR.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Focus is returned to the combo after the dialog closes, whether or not a value was chosen.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SR As New BasicData.FrmSearchData
                SR.Frm = "1"
                SR.ShowDialog()
                If SR.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = SR.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' The start date comes from setting "D". Index 0 of CmbTypeInvoice adds no PayType condition
    ''' in FillGridSearch. The combos are filled before Shown runs the first search.
    ''' </summary>
    Private Sub FrmReportOfBookingQuntirys_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        FillComboBoxes()
    End Sub

    ''' <summary>
    ''' Stores InvR in DeliveryID. FillGridSearch then appends it as an InvoiceID equality test, and
    ''' the closing handler resets it.
    ''' </summary>
    Function GetInvo(ByVal InvR As String)
        DeliveryID = InvR
    End Function

    ''' <summary>
    ''' Fills all five lookup combos through one DataSet. Each combo is then set to 0, the value
    ''' FillGridSearch treats as "no filter".
    ''' </summary>
    Sub FillComboBoxes()

        Dim TbTempComBox As New DataSet
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        ' Employees come from ViewEmployessStatus. The string "0" is selected to mean all
        ' employees.
        Dim sql As String = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus "
        Clsmain.filldataset(CmbEmpName, TbTempComBox, sql, "1")
        CmbEmpName.SelectedValue = "0"

        ' Customers are limited to the current branch and to rows with FrmValueCust=0.
        sql = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, TbTempComBox, sql, "1")
        CmbCustomerName.SelectedValue = 0

        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, TbTempComBox, sql, "2")
        CmbCostCenter.SelectedValue = 0
        ' When a point-of-sale cost center is configured, the combo is forced to it and disabled,
        ' so the report cannot be widened past that cost center.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, TbTempComBox, sql, "1")
        CmbCompany.SelectedValue = 0
        sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, TbTempComBox, sql, "1")
        CmbNameSalesman.SelectedValue = 0
        ' The salesman combo follows the same rule as the cost center: a configured SalesmanPosID
        ' is selected and locked.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

    End Sub

    ''' <summary>
    ''' Permission 669 gates BtnShow and 670 gates BtnPrint. ProcessCmdKey checks these same Enabled
    ''' flags before running F7 and F4, so the two flags control both buttons and shortcuts.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        ' Checks the user's permissions to use the forms

        Dim MyPermissionsTool As New ClsPermissions

        Me.BtnShow.Enabled = MyPermissionsTool.HasPermission( _
            PermissionString, 669)

        Me.BtnPrint.Enabled = MyPermissionsTool.HasPermission( _
         PermissionString, 670)

    End Sub

    ''' <summary>
    ''' Stores Addj in adjuR.
    ''' </summary>
    Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function

    ''' <summary>
    ''' Sums column T over every row of the report table with DataTable.Compute and rounds to two
    ''' places through Val. On an empty table Compute yields DBNull, whose text is empty, so Val
    ''' returns 0. Any error, such as an unknown column, also returns 0. Example: rows holding 3.456
    ''' and 1.2 sum to 4.656, which is returned as 4.66.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Appends a "========" separator row, then a total row. The sums are taken after the separator
    ''' is added but before the total row exists. The separator's quantity columns are DBNull, which
    ''' Compute's Sum skips, so the totals cover data rows only. Failures are swallowed, and the
    ''' grid then shows no total.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim Rowr1 As DataRow
            Rowr1 = Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").NewRow
            Rowr1("BranchNameTo") = "========"

            Rowr1("DateGr") = "========"
            Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows.Add(Rowr1)

            Rowr1 = Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").NewRow
            Rowr1("BranchNameTo") = Clsmain.GetMsg("TotalN")
            Rowr1("NetQuantity") = SumTotal("NetQuantity")
            Rowr1("QuantityT") = SumTotal("QuantityT")
            Rowr1("QuantityR") = SumTotal("QuantityR")
            Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows.Add(Rowr1)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds optional filters into WhereInvoice and runs the grouped query. Because WhereInvoice
    ''' is placed after HAVING, each condition must use grouped columns or aggregates.
    ''' </summary>
    Private Sub FillGridSearch()

        ' The wait form is shown and DoEvents lets it paint before the query blocks the UI thread.
        Dim FM As New Classes.FrmPleaseWait
        FM.Show()
        Application.DoEvents()
        Try
            Dim WhereInvoice As String = ""
            Dim SearchParams As New List(Of SqlParameter)
            ' Both numbers give a range, and a From number alone gives an exact match. A To number
            ' alone adds no invoice condition.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                WhereInvoice = "And InvoiceID  BETWEEN @FromNo AND @ToNo "
                SearchParams.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                SearchParams.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            ElseIf TxtFromNo.Text <> "" Then
                WhereInvoice = "And InvoiceID  =@FromNo "
                SearchParams.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
            End If
            ' "/  /" is the trimmed text of an empty masked date box. Both dates must be filled
            ' for the date range to apply.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                WhereInvoice = WhereInvoice & "And DateGr  BETWEEN @DateFrom AND @DateTo "
                SearchParams.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                SearchParams.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If
            ' The item number is compared exactly against ItemID.
            If CmbItemNo.Text.Trim <> "" Then
                WhereInvoice = WhereInvoice & " And ItemID = @ItemNo "
                SearchParams.Add(New SqlParameter("@ItemNo", CmbItemNo.Text))
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' The name is wrapped in % for a contains match against either language's name.
                ' max() is needed because the test sits in HAVING and the name columns are not all
                ' grouped.
                WhereInvoice = WhereInvoice & "  And (max(ItemName) like @ItemName or max(ItemNameEng) like @ItemName)"
                SearchParams.Add(New SqlParameter("@ItemName", "%" & CmbItemName.Text & "%"))
            End If

            If DeliveryID <> "" Then
                WhereInvoice &= "  And InvoiceID= " & DeliveryID & ""
            End If

            ' "0" means no company filter. Otherwise LoadTreeGroup supplies the list used inside
            ' IN, so the selected company's tree of codes is matched against MDCodeGroup1.
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim treeIDsG As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                WhereInvoice = WhereInvoice & " And MDCodeGroup1  in (" & treeIDsG & ") "
            End If

            If CmbCustomerName.SelectedValue = "0" Then
            Else
                WhereInvoice = WhereInvoice & "  And PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If
            ' The cost center is expanded the same way through LoadTreeCostCenter, so child cost
            ' centers are included.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim treeIDs As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                WhereInvoice &= " And CostCenterID  in (" & treeIDs & ") "
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                WhereInvoice = WhereInvoice & "  And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If
            ' When ChAddJoinItem is checked, only rows with ProductItem '0' are kept.
            If ChAddJoinItem.Checked Then
                WhereInvoice &= " And ProductItem='0'"
            End If
            ' Index 0 adds nothing, index 1 adds PayType=0 and index 2 adds PayType=1.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                WhereInvoice &= "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                WhereInvoice &= "  And PayType=1"
            End If

            If CmbEmpName.SelectedValue = "0" Then
            Else
                WhereInvoice = WhereInvoice & "  And EmployeeID= " & CmbEmpName.SelectedValue & ""
            End If

            ' A correlated subquery sums Quantity+QuantityBouns over rows with FrmValue=9 whose
            ' BookingID equals this group's InvoiceID. Item, warehouse, branch, unit, ProductItem
            ' and financial period must also match. The result is the QuantityR column.
            Dim SqlSelQuantityR As String = "(Select isnull(sum(Quantity+QuantityBouns),0) from ViewAllInvoice_InvoiceDetails as ViewAllInvoice_InvoiceDetailsR where ViewAllInvoice_InvoiceDetailsR.ItemID =ViewAllInvoice_InvoiceDetails.ItemID and ViewAllInvoice_InvoiceDetailsR.WarehouseID =ViewAllInvoice_InvoiceDetails.WarehouseID and ViewAllInvoice_InvoiceDetailsR.BranchID=ViewAllInvoice_InvoiceDetails.BranchID and ViewAllInvoice_InvoiceDetailsR.UnitID=ViewAllInvoice_InvoiceDetails.UnitID and ViewAllInvoice_InvoiceDetailsR.ProductItem=ViewAllInvoice_InvoiceDetails.ProductItem and ViewAllInvoice_InvoiceDetailsR.FinancialID =ViewAllInvoice_InvoiceDetails.FinancialID and ViewAllInvoice_InvoiceDetailsR.BookingID=ViewAllInvoice_InvoiceDetails.InvoiceID and ViewAllInvoice_InvoiceDetailsR.FrmValue=9)"
            ' This is the same correlation over rows with FrmValue=31, linked through
            ' ReturnInvoiceID instead of BookingID. It is subtracted from the booked quantity.
            Dim SqlSelQuantityRD As String = "(Select isnull(sum(Quantity+QuantityBouns),0) from ViewAllInvoice_InvoiceDetails as ViewAllInvoice_InvoiceDetailsD where ViewAllInvoice_InvoiceDetailsD.ItemID =ViewAllInvoice_InvoiceDetails.ItemID and ViewAllInvoice_InvoiceDetailsD.WarehouseID =ViewAllInvoice_InvoiceDetails.WarehouseID and ViewAllInvoice_InvoiceDetailsD.BranchID=ViewAllInvoice_InvoiceDetails.BranchID and ViewAllInvoice_InvoiceDetailsD.UnitID=ViewAllInvoice_InvoiceDetails.UnitID and ViewAllInvoice_InvoiceDetailsD.ProductItem=ViewAllInvoice_InvoiceDetails.ProductItem and ViewAllInvoice_InvoiceDetailsD.FinancialID =ViewAllInvoice_InvoiceDetails.FinancialID and ViewAllInvoice_InvoiceDetailsD.ReturnInvoiceID=ViewAllInvoice_InvoiceDetails.InvoiceID and ViewAllInvoice_InvoiceDetailsD.FrmValue=31)"

            ' Unless ChKStartBalance is checked, groups whose rounded net quantity is zero are
            ' hidden. Example: booked 10, OtherPrice 0, linked 31-rows 4 and 9-rows 6 gives
            ' 10-4-6=0, so the group is dropped.
            If Not ChKStartBalance.Checked Then
                WhereInvoice = WhereInvoice & " And Round(sum(Quantity-OtherPrice)-" & SqlSelQuantityRD & "-" & SqlSelQuantityR & ",2)<>0"
            End If

            Dim ItemName As String = ""
            Dim PCName As String = ""
            Dim Unit As String = ""
            ' Only ar-Sa and en-Us choose display columns. Each choice picks the item, customer
            ' and unit name columns in one language.
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
                PCName = "PCName"
                Unit = "Unit"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                PCName = "PCNameEng"
                Unit = "UnitEng"
            End If

            ' Each group is one invoice line. QuantityT is sum(Quantity-OtherPrice) minus the
            ' FrmValue 31 subquery, and NetQuantity further subtracts QuantityR. Example: Quantity
            ' 12, OtherPrice 2, subqueries 3 and 5 give QuantityT 7, QuantityR 5 and NetQuantity
            ' 2. FrmValue 30, branch and financial period are always required in HAVING. S numbers
            ' the rows in InvoiceID order.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY InvoiceID) as S,InvoiceCode,InvNo As InvoiceID,DateGr, ItemID," & ItemName & " as ItemName," & PCName & " as BranchNameTo," & Unit & " as Unit,Round(Sum(Quantity-OtherPrice)-" & SqlSelQuantityRD & ",2) as QuantityT,Round(" & SqlSelQuantityR & ",2) as QuantityR,Round(sum(Quantity-OtherPrice)-" & SqlSelQuantityRD & "-" & SqlSelQuantityR & ",2) as NetQuantity from ViewAllInvoice_InvoiceDetails  GROUP BY InvoiceCode, InvoiceID, DateGr, ItemID, " & ItemName & ", " & PCName & "," & Unit & ", PayType,BranchID,FinancialID,WarehouseID,UnitID,FrmValue,EmployeeID,SalesManCode,CostCenterID,PrCuID,MDCodeGroup1,ProductItem,InvNo HAVING  FrmValue =30 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " " & WhereInvoice & " Order By Cast(InvoiceID as int) ", SqlConstring)
            ' The parameters are attached after the command text is built, so each @ name in
            ' WhereInvoice has a matching entry.
            Ad.SelectCommand.Parameters.AddRange(SearchParams.ToArray())
            cmd = New SqlCommandBuilder(Ad)

            ' Fill appends to an existing table, so the rows and total lines from the previous
            ' search must be cleared first.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice_InvoiceDetailsBranches")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches")
            ' Totals are added after binding, then the grid moves to the last row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Clsmain.DBOperation()
        ' The wait form is closed after the Try block, so it also closes when the search shows an
        ' error message.
        FM.Close()
    End Sub


    ''' <summary>
    ''' Selects the InvoiceID cell of the last grid row, which scrolls the grid to the totals after
    ''' a search.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", (DGVINVOICE.Rows.Count - 1))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints, each only when its button is enabled, and Escape closes the form.
    ''' The function returns no value, so the result is False and the key still goes on to normal
    ''' handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                Call FillGridSearch()
            Else
            End If
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                Call BTNPRINTED()
            Else
            End If
        End If


        If keyData = Keys.Escape Then
            Me.Close()
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Opens the job-order form for the clicked row's invoice. The separator and total rows have a
    ''' DBNull InvoiceID, whose text is empty, so they are skipped. A stored "Book" width other than
    ''' "0" resizes the new form.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim InvoiceJobOrder As New FrmInvoiceJobOrder
                If Clsmain.GetSizeWForm("Book") <> "0" Then
                    InvoiceJobOrder.Width = Clsmain.GetSizeWForm("Book")
                End If
                InvoiceJobOrder.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                InvoiceJobOrder.MdiParent = Me.MdiParent
                InvoiceJobOrder.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError keeps the grid from raising its default error dialog for cell values it
    ''' cannot display.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub


    ''' <summary>
    ''' Picks the Arabic or English .rpt file from the startup folder and builds a title with the
    ''' date range. It passes Tb, including the separator and total rows, to the report. The report
    ''' uses the data from the last search and does not query again.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Rpath As String = ""
            Dim TitleR As String = ""
            If currentLanguage = "ar-Sa" Then
                Rpath = Application.StartupPath & "\ReportOfBookingSalesInvoice.rpt"
                TitleR = "تقرير كميات مبيعات أوامر العمل من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Rpath = Application.StartupPath & "\ReportOfBookingSalesInvoiceEng.rpt"
                TitleR = "Report Of Quantity Sales Job Order From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim ClsR As New Reports.ClsReport
            ClsR.SetvaluesForReport("", Tb, Rpath, "ViewAllInvoice_InvoiceDetailsBranches")
            Dim TitleN As New Reports.FrmMainReport
            TitleN.GetValue(2, TitleR)
            TitleN.Show()
        Catch ex As Exception

        End Try

    End Function


    ''' <summary>
    ''' Allows Enter (13), the null character (0), Backspace (8) and digits. Any other key is
    ''' swallowed, so the invoice-number boxes accept only numbers.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        If Not ((Asc(e.KeyChar) = 13) Or (Asc(e.KeyChar) = 0) Or (Asc(e.KeyChar) = 8) Or IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    ''' <summary>
    ''' Colours the NetQuantity cell pink above zero, yellow below zero and white at zero. If a
    ''' row's value cannot be compared, the empty catch leaves its colour as it is.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try

            If Me.DGVINVOICE.Rows(e.RowIndex).Cells("NetQuantity").Value > 0 Then
                Me.DGVINVOICE(Me.DGVINVOICE.Columns("NetQuantity").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.LightPink
            ElseIf Me.DGVINVOICE.Rows(e.RowIndex).Cells("NetQuantity").Value < 0 Then
                Me.DGVINVOICE(Me.DGVINVOICE.Columns("NetQuantity").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Yellow
            Else
                Me.DGVINVOICE(Me.DGVINVOICE.Columns("NetQuantity").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.White
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Permissions are read for the logged-in user and branch once the form is visible. The first
    ''' search runs automatically only when showing is allowed.
    ''' </summary>
    Private Sub FrmReportOfBookingQuntirys_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled Then
            FillGridSearch()
        End If
    End Sub

    Private Sub CmbEmpName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim item As New BasicData.FrmSearchData
                item.Frm = "9"
                item.ShowDialog()
                If item.NOR <> "0" Then
                    CmbEmpName.SelectedValue = item.NOR
                End If
        End Select
    End Sub

    Private Sub CmbEmpName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbEmpName.SelectedIndexChanged

    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Item numbers are typed with the English keyboard layout.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Item names are typed in the interface language, switching the keyboard to Arabic or English
    ''' to match.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
End Class
