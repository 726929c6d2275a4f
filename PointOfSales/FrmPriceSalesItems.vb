' Shows the prices at which items were sold or returned, filtered by dates, item, group, company,
' class, cost center, customer and customer branch, salesman, unit, employee, payment type and
' document type. It can also print the result or open the invoice behind a row. Load fills the
' filter lists and applies any customer or item preset held in the shared CuID and ItemsNo values.
' Shown reads permissions, runs the first search and then clears those presets.
' LoadDispaySearchAddItem builds a WHERE fragment from the filters, refills the field Tb through
' Ad, and appends a separator row and a totals row. BTNPRINTED passes that same Tb to the report,
' so a printout shows the last search, totals rows included.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Resources
Public Class FrmPriceSalesItems
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the one result table, ViewSalesPriceItems. Each search clears and refills it, and
    ''' SumTotal, ADDTotal and BTNPRINTED all read from it, so printing before any search shows no
    ''' rows.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' A new adapter is built on every search from the query text of that search; the field only
    ''' carries it between calls.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmPriceSalesItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the start date is preset, from the stored setting named "D"; DTTo keeps its
        ' designer value.
        DTFrom.Text = Clsmain.GetSetting("D")
        ' FillComboBoxes must run before the index presets and before FillCustomer, which reads
        ' CmbCustomerName.SelectedValue. DUOrder index 3 sorts by DateGr, and CmbTypeDoc index 0
        ' keeps only FrmValue 9 rows, which the double-click handler opens as sales invoices.
        FillComboBoxes()
        CmbTypeInvoice.SelectedIndex = 0
        DUOrder.SelectedIndex = 3
        CmbTypeDoc.SelectedIndex = 0

        ' CuID is the customer preset stored by Account. The name comes from the column for the
        ' current UI language and is written to the combo's Text, not its SelectedValue.
        If CuID <> "" Then
            If currentLanguage = "ar-Sa" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCName", "ProviderCustomerID", CuID, "FrmValueCust", "0", "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", CuID, "FrmValueCust", "0", "BranchID", BranchID)
            End If
        End If

        ' Reloads the branch list for whatever customer is selected now. With no customer chosen,
        ' SelectedValue is still 0.
        FillCustomer()

        ' ItemsNo is the item preset stored by GetItem. The number fills CmbItemNo, and the name
        ' is looked up in the column for the current language.
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            If currentLanguage = "ar-Sa" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
            End If
        End If
    End Sub
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Switching the keyboard to English for typing item numbers; any failure is swallowed
            ' so the focus change still goes through.
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        ' Pressing Ctrl opens the search dialog and copies both the number and the name back. On
        ' Error Resume Next lets any failure in the dialog or the copy pass silently.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FObject As New BasicData.FrmSearchData
                FObject.Frm = "4"
                FObject.ShowDialog()
                CmbItemNo.Text = FObject.NOR
                CmbItemName.Text = FObject.NAMER
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FObject As New BasicData.FrmSearchData
                FObject.Frm = "4"
                FObject.ShowDialog()
                CmbItemNo.Text = FObject.NOR
                CmbItemName.Text = FObject.NAMER
        End Select
    End Sub
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        ' Unlike the item lookup, only SelectedValue is set. It is set only when the dialog
        ' returns something other than "0", the value the search code treats as no filter.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FObject As New BasicData.FrmSearchData
                FObject.Frm = "10"
                FObject.ShowDialog()
                If FObject.NOR <> "0" Then
                    CmbGroups.SelectedValue = FObject.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FObject As New BasicData.FrmSearchData
                FObject.Frm = "11"
                FObject.ShowDialog()
                If FObject.NOR <> "0" Then
                    CmbClass.SelectedValue = FObject.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FObject As New BasicData.FrmSearchData
                FObject.Frm = "13"
                FObject.ShowDialog()
                If FObject.NOR <> "0" Then
                    CmbCompany.SelectedValue = FObject.NOR
                End If
        End Select
    End Sub
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        ' The keyboard follows the UI language so item names can be typed in that language.
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FObject As New BasicData.FrmSearchData
                FObject.Frm = "20"
                FObject.ShowDialog()
                If FObject.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = FObject.NOR
                End If
        End Select
    End Sub
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FObject As New BasicData.FrmSearchData
                FObject.Frm = "26"
                FObject.ShowDialog()
                If FObject.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = FObject.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FObject As New BasicData.FrmSearchData
                FObject.Frm = "1"
                FObject.ShowDialog()
                If FObject.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FObject.NOR
                End If
                ' Focus is put back on the cost center after the dialog closes, whether or not a
                ' value was picked.
                CmbCostCenter.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Stores an item preset in the shared ItemsNo, which Load reads. Shown clears it, so the
    ''' preset applies to one opening only.
    ''' </summary>
    Function GetItem(ByVal ItemR As String)
        ItemsNo = ItemR
    End Function
    ''' <summary>
    ''' Stores a customer preset in the shared CuID, which Load reads and Shown clears after the
    ''' first search.
    ''' </summary>
    Function Account(ByVal AccR As String)
        CuID = AccR
    End Function
    ''' <summary>
    ''' Every list is loaded through filldataset into the same DS1 and then set to SelectedValue 0.
    ''' LoadDispaySearchAddItem skips a filter whose value is "0", so each list starts out
    ''' unfiltered.
    ''' </summary>
    Sub FillComboBoxes()
        Dim DS1 As New DataSet
        Dim Str As String

        ' Sets up autocomplete between the item number and item name boxes.
        Clsmain.SetAutoComplete(Me.CmbItemNo, Me.CmbItemName, "")

        'Sections
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(Me.CmbGroups, DS1, Str, "1")
        CmbGroups.SelectedValue = 0
        'customer
        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(Me.CmbCustomerName, DS1, Str, "1")
        CmbCustomerName.SelectedValue = 0
        'Class
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(Me.CmbClass, DS1, Str, "1")
        CmbClass.SelectedValue = 0

        'Unit
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(Me.CmbUnit, DS1, Str, "1")
        CmbUnit.SelectedValue = 0
        'CostCenter
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(Me.CmbCostCenter, DS1, Str, "2")
        CmbCostCenter.SelectedValue = 0

        ' When CostCenterPosID is not "0", the cost center is fixed to that value and the combo is
        ' disabled. The user then cannot pick another center, and every search filters on this
        ' one.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        'COMPANY
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(Me.CmbCompany, DS1, Str, "1")
        CmbCompany.SelectedValue = 0

        'Salesman 
        Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(Me.CmbNameSalesman, DS1, Str, "1")
        CmbNameSalesman.SelectedValue = 0

        ' Same rule for the salesman: a nonzero SalesmanPosID fixes the selection and disables the
        ' combo.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

        'Employes
        Str = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus "
        Clsmain.filldataset(Me.CmbEmpName, DS1, Str, "1")
        CmbEmpName.SelectedValue = "0"
    End Sub
    ''' <summary>
    ''' Enables Show and Print from PermissionString, which Shown must load first. ProcessCmdKey and
    ''' Shown both test these Enabled flags, so the permissions also gate F7, F4 and the automatic
    ''' first search.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim ClsPermObj As New Classes.ClsPermissions

        BtnShow.Enabled = ClsPermObj.HasPermission(PermissionString, 179) 'Show
        BtnPrint.Enabled = ClsPermObj.HasPermission(PermissionString, 180) 'print


    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Windows.Forms.Message, ByVal keyData As Windows.Forms.Keys) As Boolean
        ' Enter moves focus to the next control. F7 runs the search and F4 prints, each only while
        ' its button is enabled, and Escape closes the form.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                LoadDispaySearchAddItem()
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    Private Sub LoadDispaySearchAddItem()
        Dim frmPleaseWait As Classes.FrmPleaseWait = New Classes.FrmPleaseWait

        'Show PleaseWait form
        frmPleaseWait.Show()
        ' DoEvents lets the wait form paint before the blocking query runs on the UI thread.
        Application.DoEvents()
        Try
            Dim GT As String
            Dim OrderBy As String
            Dim STA As String
            Dim STARTDATE As String
            Dim ENDDATE As String
            Dim SelectCodeGroupItem As String
            Dim SelectCodeCompany As String
            Dim SelectCostCenter As String
            Dim stCost As String

            GT = ""
            STA = ""
            OrderBy = ""
            STARTDATE = ""
            ENDDATE = ""

            ' Date and time boxes are joined and reformatted as yyyy/MM/dd HH:mm. If the joined
            ' text is not a valid date, that bound stays an empty string.
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then STARTDATE = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then ENDDATE = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")

            ' "/  /" is the trimmed text of an empty masked date box. The range filter is added
            ' only when neither box is empty, and it compares DateGr joined by a space with TimeIN
            ' against the two formatted bounds.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                GT = GT + " And DateGr +' '+ TimeIN  BETWEEN '" & STARTDATE & "' AND '" & ENDDATE & "'"
            End If

            If CmbGroups.SelectedValue = "0" Then
            Else
                ' LoadTreeGroup with type 2 supplies the group codes placed inside IN (...); the
                ' company filter below uses type 6.
                SelectCodeGroupItem = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                GT = GT & " And MDCodeGroup  in (" & SelectCodeGroupItem & ") "
            End If

            If CmbCompany.SelectedValue = "0" Then
            Else
                SelectCodeCompany = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                GT = GT & " And MDCodeGroup1  in (" & SelectCodeCompany & ") "
            End If

            If CmbItemNo.Text.Trim <> "" Then
                ' Item number and name are the only user text sent as parameters. The values are
                ' added to the command further down under the same two conditions, so both checks
                ' must stay in step, or the query fails on an undeclared parameter.
                GT = GT & " And ItemID = @ItemID "
            End If

            If CmbItemName.Text.Trim <> "" Then
                ' Matches the typed text anywhere in either the Arabic or the English item name
                ' column.
                GT = GT & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If

            If CmbClass.SelectedValue = 0 Then
            Else
                GT = GT & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else
                SelectCostCenter = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                stCost = " And CostCenterID  in (" & SelectCostCenter & ") "
                GT = GT & stCost
            End If

            If CmbCustomerName.SelectedValue = "0" Then
            Else
                GT = GT & "  And PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If

            ' Index 0 adds no PayType filter, index 1 keeps PayType 0 and index 2 keeps PayType 1.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                GT = GT & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                GT = GT & "  And PayType=1"
            End If

            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                GT = GT & "  And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If

            If CmbUnit.SelectedValue = "0" Then
            Else
                GT = GT & "  And UnitID= " & CmbUnit.SelectedValue & ""
            End If

            If CmbBranchCustomer.SelectedValue = "0" Then
            Else
                ' The customer branch selection filters on QutationID, using the IDs loaded by
                ' FillCustomer.
                GT = GT & "  And  QutationID = " & CmbBranchCustomer.SelectedValue & ""
            End If

            If CmbEmpName.SelectedValue = "0" Then
            Else
                GT = GT & "  And EmployeeID= " & CmbEmpName.SelectedValue & ""
            End If

            ' Index 0 keeps FrmValue 9, index 1 keeps FrmValue 10, and any other index keeps both.
            ' The double-click handler uses the same two values to pick which invoice form to
            ' open.
            If CmbTypeDoc.SelectedIndex = 0 Then
                GT = GT & " and FrmValue=9"
            ElseIf CmbTypeDoc.SelectedIndex = 1 Then
                GT = GT & " and FrmValue=10"
            End If

            ' The ORDER BY is appended to GT, and GT ends the WHERE clause of the final query, so
            ' any new filter must be added above this block. OrderBy keeps the order separately
            ' for ROW_NUMBER, so the S column numbers rows in display order.
            If DUOrder.SelectedIndex = 0 Then
                GT = GT & " Order By Price DESC"
                OrderBy = "Order By Price DESC"

            ElseIf DUOrder.SelectedIndex = 1 Then
                GT = GT & " Order By Price  ASC"
                OrderBy = "Order By Price  ASC"

            ElseIf DUOrder.SelectedIndex = 2 Then
                GT = GT & " ORDER BY Cast(InvoiceID as int) "
                OrderBy = "Order By InvoiceID"

            ElseIf DUOrder.SelectedIndex = 3 Then
                GT = GT & " Order By DateGr"
                OrderBy = "Order By DateGr"

            ElseIf DUOrder.SelectedIndex = 4 Then
                If currentLanguage = "ar-Sa" Then
                    GT = GT & " Order By PCName"
                    OrderBy = "Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    GT = GT & " Order By PCNameEng"
                    OrderBy = "Order By PCNameEng"
                End If

            ElseIf DUOrder.SelectedIndex = 5 Then
                GT = GT & " Order By ItemID"
                OrderBy = "Order By ItemID"

            Else
                If currentLanguage = "ar-Sa" Then
                    GT = GT & " Order By ItemName"
                    OrderBy = "Order By ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    GT = GT & " Order By ItemNameEng"
                    OrderBy = "Order By ItemNameEng"
                End If
            End If

            Dim ItemName As String = ""
            Dim Units As String = ""
            Dim PCName As String = ""

            ' Language-specific columns are chosen here and aliased back to fixed names in the
            ' query, so grid and report columns keep the same names in both languages.
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
                Units = "Units"
                PCName = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                Units = "UnitsEng"
                PCName = "PCNameEng"

            End If

            ' Price is the net after discount divided by quantity, rounded to 2, and zero quantity
            ' gives 0. For example, NetDetails 100, DiscountDetails 10, Quantity 4 and TaxDetails
            ' 13.5 give Price 22.5, NetDetails 90 and OtherPrice 103.5. Rows are always limited to
            ' the current BranchID.
            Ad = New SqlClient.SqlDataAdapter("SELECT ROW_NUMBER() OVER(" & OrderBy & ") as S,InvNo as InvoiceID,DateGr,ItemID," & PCName & " as PCName," & ItemName & " as ItemName," & Units & " as Units,Quantity,QuantityBouns,case when Quantity=0 then 0 else Round(((NetDetails-DiscountDetails)/Quantity),2) End as Price, Round((NetDetails-DiscountDetails),2) as NetDetails,TaxDetails,Round((NetDetails-DiscountDetails+TaxDetails),2) as OtherPrice,FrmValue FROM ViewSalesPriceItems where BranchID=" & BranchID & "  " & GT & " ", SqlConstring)
            If CmbItemNo.Text.Trim <> "" Then
                Ad.SelectCommand.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            End If
            If CmbItemName.Text.Trim <> "" Then
                Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            End If
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing the data set removes the previous rows, totals rows included, so Fill does
            ' not append to the old results.
            Tb.Clear()
            Ad.Fill(Tb, "ViewSalesPriceItems")
            Me.DGVINVOICE.DataSource = Tb.Tables("ViewSalesPriceItems")
            ' ADDTotal must follow Fill, and MoveRow must come last so the current cell lands on
            ' the new totals row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Runs after the Try block, so DBOperation is called and the wait form closes whether or
        ' not the query succeeded.
        Clsmain.DBOperation()
        frmPleaseWait.Close()


    End Sub
    ''' <summary>
    ''' Moves the current cell to the InvoiceID column of the last row, which after ADDTotal is the
    ''' totals row, so the grid scrolls to the bottom. Errors are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Compute sums the named column over every row in the table at that moment, and Val turns the
    ''' text result into a number. No rows gives a DBNull, whose text is empty, and Val("") returns
    ''' 0; any Compute error also returns 0. For example, quantities 4 and 6 give 10.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewSalesPriceItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a separator row of "=" text and then a totals row labelled with the TotalN message.
    ''' The separator leaves the numeric columns empty, so it adds nothing to the sums. Each sum is
    ''' computed before its own totals row is added, so the totals do not count themselves. Price
    ''' and S stay empty. On failure, any rows already added stay in the table.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim Rowt As DataRow = Tb.Tables("ViewSalesPriceItems").NewRow
            Rowt("DateGr") = "======"
            Rowt("ItemID") = "==========="
            Rowt("Units") = "====="
            Rowt("PCName") = "==========="

            Tb.Tables("ViewSalesPriceItems").Rows.Add(Rowt)

            Rowt = Tb.Tables("ViewSalesPriceItems").NewRow
            Rowt("ItemName") = Clsmain.GetMsg("TotalN")

            Rowt("Quantity") = SumTotal("Quantity")
            Rowt("QuantityBouns") = SumTotal("QuantityBouns")
            Rowt("NetDetails") = SumTotal("NetDetails")
            Rowt("OtherPrice") = SumTotal("OtherPrice")
            Rowt("TaxDetails") = SumTotal("TaxDetails")

            Tb.Tables("ViewSalesPriceItems").Rows.Add(Rowt)

        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Rows without an InvoiceID are skipped, which includes the separator and totals rows,
            ' whose DBNull value becomes an empty string. FrmValue 9 opens the sales invoice form
            ' and FrmValue 10 opens the return form; other values do nothing.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                If Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value) = 9 Then
                    Dim FSearch As New FrmSalesInvoices
                    ' The form width comes from the stored "Sales" size unless that returns "0".
                    ' GetInvoiceRef turns the displayed invoice number into the value handed to
                    ' GetTypeAddj.
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then
                        FSearch.Width = CInt(Clsmain.GetSizeWForm("Sales"))
                    End If
                    FSearch.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    FSearch.MdiParent = Me.MdiParent
                    FSearch.Show()
                ElseIf Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value) = 10 Then
                    Dim FSearch As New FrmReturnSalesInvoices
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then
                        FSearch.Width = CInt(Clsmain.GetSizeWForm("Sales"))
                    End If
                    FSearch.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    FSearch.MdiParent = Me.MdiParent
                    FSearch.Show()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Because a handler exists, the grid no longer shows its default error dialog for cell
    ''' formatting errors; this handler just returns.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
            Exit Sub
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints whatever Tb holds from the last search, totals rows included; filters changed since
    ''' then are not re-queried. The .rpt file comes from the startup folder and is chosen by
    ''' language and by ChAddTax. The title repeats the date bounds in the same format as the
    ''' search. Titel stays empty when CmbTypeDoc is neither index 0 nor 1.
    ''' </summary>
    Function BTNPRINTED()
        Try
            'Parameter Fields
            Dim STARTDATE As String = ""
            Dim ENDDATE As String = ""
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then STARTDATE = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then ENDDATE = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")

            Dim str As String = ""
            Dim Titel As String = ""
            If currentLanguage = "ar-Sa" Then
                If ChAddTax.Checked = True Then
                    str = Application.StartupPath & "\SalesPriceItemsTax.rpt"
                Else
                    str = Application.StartupPath & "\SalesPriceItems.rpt"
                End If
                If CmbTypeDoc.SelectedIndex = 0 Then
                    Titel = "تقرير حركة أسعار بيع الأصناف" & " من تاريخ : " & STARTDATE & "  إلى تاريخ : " & ENDDATE & ""
                ElseIf CmbTypeDoc.SelectedIndex = 1 Then
                    Titel = "تقرير حركة أسعار مرتجعات بيع الأصناف" & " من تاريخ : " & STARTDATE & " إلى تاريخ : " & ENDDATE & ""
                End If
            ElseIf currentLanguage = "en-Us" Then

                If ChAddTax.Checked = True Then
                    str = Application.StartupPath & "\SalesPriceItemsTaxEng.rpt"
                Else
                    str = Application.StartupPath & "\SalesPriceItemsEng.rpt"
                End If
                If CmbTypeDoc.SelectedIndex = 0 Then
                    Titel = " Report Of Price Sales Items" & " From Date : " & STARTDATE & " To Date : " & ENDDATE & ""
                ElseIf CmbTypeDoc.SelectedIndex = 1 Then
                    Titel = " Report Of Price Return Sales Items" & " From Date : " & STARTDATE & " To Date : " & ENDDATE & ""
                End If
            End If

            Dim Cr As New Reports.ClsReport

            Cr.SetvaluesForReport("", Tb, str, "ViewSalesPriceItems")

            Dim FrmObject As New Reports.FrmMainReport
            FrmObject.GetValue(2, Titel)
            FrmObject.Show()


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Sub FrmPriceSalesItems_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Permissions are loaded here rather than in Load, so the automatic search runs with the
        ' form already visible. CuID and ItemsNo are cleared last, so their presets do not carry
        ' over to the next opening.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then
            LoadDispaySearchAddItem()
        End If
        CuID = ""
        ItemsNo = ""

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
    End Sub

    Private Sub CmbCustomerName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbCustomerName.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks an item, so the branch list reloads
    ''' on user choices, not when code or the Ctrl lookup sets SelectedValue.
    ''' </summary>
    Private Sub CmbCustomerName_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles CmbCustomerName.SelectionChangeCommitted
        FillCustomer()
    End Sub

    ''' <summary>
    ''' Loads the branches of the selected customer into CmbBranchCustomer; with no customer chosen,
    ''' the query asks for CustomerID 0. Resetting to 0 turns the QutationID filter off until a
    ''' branch is picked.
    ''' </summary>
    Sub FillCustomer()
        Dim DS1 As New DataSet
        Dim str As String = ""

        str = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & " and CustomerID=" & CmbCustomerName.SelectedValue & ""
        Clsmain.filldataset(Me.CmbBranchCustomer, DS1, str, "1")
        CmbBranchCustomer.SelectedValue = 0
        CmbBranchCustomer.Enabled = True

    End Sub

    Private Sub CmbBranchCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchCustomer.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Showing tax hides the customer name column to make room for TaxDetails and OtherPrice. The
    ''' same checkbox also picks the tax report layout when printing. Errors are ignored, for
    ''' example when the grid has no columns yet before the first search.
    ''' </summary>
    Private Sub ChAddTax_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChAddTax.CheckedChanged
        Try
            If ChAddTax.Checked = False Then
                DGVINVOICE.Columns.Item("OtherPrice").Visible = False
                DGVINVOICE.Columns.Item("TaxDetails").Visible = False
                DGVINVOICE.Columns.Item("PCName").Visible = True
            Else

                DGVINVOICE.Columns.Item("OtherPrice").Visible = True
                DGVINVOICE.Columns.Item("TaxDetails").Visible = True
                DGVINVOICE.Columns.Item("PCName").Visible = False

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbEmpName.KeyUp
        ' Ctrl opens the employee search dialog; any result other than "0" becomes the selected
        ' employee.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FObject As New BasicData.FrmSearchData
                FObject.Frm = "9"
                FObject.ShowDialog()
                If FObject.NOR <> "0" Then
                    CmbEmpName.SelectedValue = FObject.NOR
                End If
        End Select
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
