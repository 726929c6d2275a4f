' Builds an on-screen and printable report of delivered quantities per sales invoice line for the
' current branch and financial period, with returned quantities netted out of each line. On load,
' the lookup combos are filled and locked according to the user's permissions. Once the form is
' shown, those permissions gate the Show and Print buttons and an initial search runs.
' FillGridSearch turns the optional filters into a HAVING clause, fills the shared DataSet Tb,
' appends a separator row and a totals row, then selects the last row. BTNPRINTED hands that same
' Tb to the report viewer, so printing reflects the last search without querying again.
' DeliveryID, set through GetInvo, narrows the search to one invoice and is cleared when the form
' closes.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports Reports
Public Class FrmReportOfDeliveryQuntirys
    Dim Clsmain As New ClsClasses, ClsPer As New ClsPermissions
    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED. All four use the table name
    ''' "ViewAllInvoice_InvoiceDetailsBranches", so that name must stay identical everywhere.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
    Private Sub FrmReportOfDeliveryQuntirys_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' DeliveryID is not declared in this class. Clearing it on close stops a later search from
        ' being silently limited to the invoice passed in through GetInvo.
        DeliveryID = ""

    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "4" and copies back both the item number and
    ''' the name. CmbItemName_KeyUp has the same body, so either combo can start the lookup. Enter
    ''' does nothing here.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey

                Dim MyFrm As New FrmSearchData
                MyFrm.Frm = "4"
                MyFrm.ShowDialog()

                ' Number and name are overwritten together so the two combos keep describing the
                ' same item. On Error Resume Next skips any failing step.
                CmbItemNo.Text = MyFrm.NOR
                CmbItemName.Text = MyFrm.NAMER
            Case Keys.Enter


        End Select

    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey

                Dim MyFrm As New FrmSearchData
                MyFrm.Frm = "4"
                MyFrm.ShowDialog()

                CmbItemNo.Text = MyFrm.NOR
                CmbItemName.Text = MyFrm.NAMER
            Case Keys.Enter


        End Select
    End Sub

    Private Sub FrmReportOfDeliveryQuntirys_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PermissionString must be loaded before FillComboBoxes, which reads it to decide whether
        ' the user combo is locked. SetThisFormPermissions in the Shown handler also relies on it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        DTFrom.Text = Clsmain.GetSetting("D")
        ' Index 0 applies no pay-type filter in FillGridSearch. Index 1 adds PayType=0 and index 2
        ' adds PayType=1.
        CmbTypeInvoice.SelectedIndex = 0
        FillComboBoxes()
    End Sub
    Public Function GetInvo(ByVal InvR As String)

        DeliveryID = InvR

    End Function
    ''' <summary>
    ''' Each query returns a code plus two name columns, and filldataset binds them with mode "1".
    ''' The SelectedValue of 0 or "0" set after each fill means no filter, because FillGridSearch
    ''' skips any combo holding that value.
    ''' </summary>
    Sub FillComboBoxes()

        Dim DT As New DataSet
        Dim SqlS As String
        ' Both display columns carry the same type-and-plate text, so a car reads the same
        ' whichever name column the combo shows.
        SqlS = "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
        Clsmain.filldataset(CmbCarName, DT, SqlS, "1")
        CmbCarName.SelectedValue = 0


        SqlS = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus "
        Clsmain.filldataset(CmbEmpName, DT, SqlS, "1")
        CmbEmpName.SelectedValue = "0"

        ' Only salesmen of the current branch are listed. BranchID is concatenated into the SQL
        ' text here rather than passed as a parameter.
        SqlS = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, DT, SqlS, "1")
        CmbNameSalesman.SelectedValue = 0
        SqlS = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(CmbUserName, DT, SqlS, "1")
        CmbUserName.SelectedValue = 0
        ' Users without the all-users permission get the combo locked to their own ID. Because
        ' that ID is not 0, FillGridSearch always adds the UserID condition for them.
        If Not ClsPer.HasPermission(PermissionString, Permissions.AllowViewUsersAllUsers) Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If
        ' A logged-in salesman (SalesmanPosID other than "0") is fixed to their own code, so the
        ' SalesManCode filter always applies to them.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")


    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey

                Dim MyFrm As New FrmSearchData
                MyFrm.Frm = "26"
                MyFrm.ShowDialog()
                ' A search result of "0" leaves the current selection unchanged. The car, employee
                ' and user handlers below follow the same pattern with their own search modes.
                If MyFrm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = MyFrm.NOR
                Else
                End If
            Case Keys.Enter

        End Select


    End Sub

    Private Sub CmbCarName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCarName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey

                Dim MyFrm As New FrmSearchData
                MyFrm.Frm = "8"
                MyFrm.ShowDialog()
                If MyFrm.NOR <> "0" Then
                    CmbCarName.SelectedValue = MyFrm.NOR
                Else
                End If
            Case Keys.Enter

        End Select


    End Sub
    Private Sub CmbEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey

                Dim MyFrm As New FrmSearchData
                MyFrm.Frm = "9"
                MyFrm.ShowDialog()
                If MyFrm.NOR <> "0" Then
                    CmbEmpName.SelectedValue = MyFrm.NOR
                Else
                End If
            Case Keys.Enter


        End Select


    End Sub


    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey

                Dim MyFrm As New FrmSearchData
                MyFrm.Frm = "24"
                MyFrm.ShowDialog()
                If MyFrm.NOR <> "0" Then
                    CmbUserName.SelectedValue = MyFrm.NOR
                Else
                End If
            Case Keys.Enter


        End Select


    End Sub

    Private Sub SetThisFormPermissions()
        ' The Show and Print buttons take their state from numeric permission IDs. ProcessCmdKey
        ' and the Shown handler check these Enabled flags, so the F7 and F4 shortcuts are gated by
        ' the same permissions.
        BtnShow.Enabled = ClsPer.HasPermission(PermissionString, 230)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 231)

    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    ''' <summary>
    ''' Sums column T over every row of the current table, since the filter is empty. Val turns the
    ''' result text into a number, so an empty table's null sum becomes 0, and any exception also
    ''' returns 0. Example: values 3.456 and 2 give 5.456, which rounds to 5.46.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try

            Return Math.Round(Val(Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Must run after Ad.Fill and before printing. Each total is computed before its row is added,
    ''' so the totals row does not count itself. The separator row added first leaves the quantity
    ''' columns null, which Compute's Sum skips. If anything fails, the grid keeps its data without
    ''' totals.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim Rw As DataRow
            Rw = Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").NewRow
            Rw("BranchNameTo") = "========"
            Rw("DateGr") = "========"
            Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows.Add(Rw)


            Rw = Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").NewRow
            Rw("BranchNameTo") = Clsmain.GetMsg("TotalN")
            Rw("NetQuantity") = SumTotal("NetQuantity")
            Rw("QuantityT") = SumTotal("QuantityT")
            Rw("QuantityR") = SumTotal("QuantityR")
            Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows.Add(Rw)



        Catch ex As Exception


        End Try
    End Sub
    Private Sub FillGridSearch()

        Dim Myfrm As New FrmPleaseWait
        Myfrm.Show()
        Application.DoEvents()
        Try
            Dim SqlTxT As String = ""

            ' A To number without a From number is ignored. A From number alone matches that
            ' single invoice exactly.
            If (TxtFromNo.Text <> "") And (TxtToNo.Text <> "") Then
                SqlTxT = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf (TxtFromNo.Text <> "") Then
                SqlTxT = "And InvoiceID  =@FromNo"
            End If

            ' "/  /" is the trimmed text of an empty date mask. The date range applies only when
            ' both dates are filled in.
            If ((DTFrom.Text.Trim <> "/  /") And (DTTo.Text.Trim <> "/  /")) Then
                SqlTxT = SqlTxT + " And DateGr  BETWEEN @DateFrom AND @DateTo"
            End If


            If (CmbItemNo.Text.Trim <> "") Then
                SqlTxT = SqlTxT + " And ItemID = @ItemNo "
            End If
            If (CmbItemName.Text.Trim <> "") Then
                ' All conditions end up after HAVING, so ungrouped name columns are reached
                ' through max().
                SqlTxT = SqlTxT + "  And (max(ItemName) like N'%' + @ItemName + N'%' or max(ItemNameEng) like N'%' + @ItemName + N'%')"
            End If


            If (DeliveryID <> "") Then
                SqlTxT = SqlTxT + "  And InvoiceID= @DeliveryID"
            End If

            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                SqlTxT = SqlTxT + "  And SalesManCode= @SalesManCode"
            End If
            If CmbCarName.SelectedValue = 0 Then
            Else
                SqlTxT = SqlTxT + "  And CarID = @CarID"
            End If
            If CmbUserName.SelectedValue = 0 Then
            Else
                SqlTxT = SqlTxT + "  And UserID = @UserID"
            End If
            If CmbEmpName.SelectedValue = "0" Then
            Else
                SqlTxT = SqlTxT + "  And EmployeeID= @EmployeeID"
            End If

            If TxtCustomerName.Text.Trim = "" Then

            Else
                SqlTxT = SqlTxT + "  And (PCName like N'%' + @CustomerName + N'%' Or PCNameEng like N'%' + @CustomerName + N'%')"

            End If
            If CmbTypeInvoice.SelectedIndex = 1 Then
                SqlTxT = SqlTxT + "  And PayType=0"

            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                SqlTxT = SqlTxT + "  And PayType=1"

            End If

            ' Correlated subquery that sums Quantity plus QuantityBouns over lines whose
            ' ReturnInvoiceID points to the current invoice. Those lines must also match on item,
            ' warehouse, branch, unit and financial period, and have FrmValue 10. isnull turns no
            ' matches into 0. The next line does the same for FrmValue 20.
            Dim QuntityReturnInvoiceRe As String = "(Select isnull(sum(Quantity+QuantityBouns),0) from ViewAllInvoice_InvoiceDetails as ViewAllInvoice_InvoiceDetailsR where ViewAllInvoice_InvoiceDetailsR.ItemID =ViewAllInvoice_InvoiceDetails.ItemID and ViewAllInvoice_InvoiceDetailsR.WarehouseID =ViewAllInvoice_InvoiceDetails.WarehouseID and ViewAllInvoice_InvoiceDetailsR.BranchID=ViewAllInvoice_InvoiceDetails.BranchID and ViewAllInvoice_InvoiceDetailsR.UnitID=ViewAllInvoice_InvoiceDetails.UnitID and ViewAllInvoice_InvoiceDetailsR.FinancialID =ViewAllInvoice_InvoiceDetails.FinancialID and ViewAllInvoice_InvoiceDetailsR.ReturnInvoiceID=ViewAllInvoice_InvoiceDetails.InvoiceID and ViewAllInvoice_InvoiceDetailsR.FrmValue=10)"
            Dim QuntityReturnInvoiceD As String = "(Select isnull(sum(Quantity+QuantityBouns),0) from ViewAllInvoice_InvoiceDetails as ViewAllInvoice_InvoiceDetailsD where ViewAllInvoice_InvoiceDetailsD.ItemID =ViewAllInvoice_InvoiceDetails.ItemID and ViewAllInvoice_InvoiceDetailsD.WarehouseID =ViewAllInvoice_InvoiceDetails.WarehouseID and ViewAllInvoice_InvoiceDetailsD.BranchID=ViewAllInvoice_InvoiceDetails.BranchID and ViewAllInvoice_InvoiceDetailsD.UnitID=ViewAllInvoice_InvoiceDetails.UnitID and ViewAllInvoice_InvoiceDetailsD.FinancialID =ViewAllInvoice_InvoiceDetails.FinancialID and ViewAllInvoice_InvoiceDetailsD.ReturnInvoiceID=ViewAllInvoice_InvoiceDetails.InvoiceID and ViewAllInvoice_InvoiceDetailsD.FrmValue=20)"

            If ChKStartBalance.Checked = False Then
                ' With the box unchecked, rows whose net quantity is 0 are hidden. Example: 10
                ' sold, 4 on FrmValue 10 lines and 6 on FrmValue 20 lines gives a net of 0, so the
                ' row is dropped.
                SqlTxT = SqlTxT & " And Round(sum(Quantity)-" & QuntityReturnInvoiceRe & "-" & QuntityReturnInvoiceD & ",2)<>0"
            End If




            Dim ItemR As String = ""

            Dim ItempR As String = ""

            Dim Unit As String = ""
            ' Only these two culture names are handled. Any other leaves the column names empty,
            ' and the resulting query error is shown by the Catch below.
            If currentLanguage = "ar-Sa" Then

                ItemR = "ItemName"

                ItempR = "PCName"

                Unit = "Unit"
            ElseIf currentLanguage = "en-Us" Then
                ItemR = "ItemNameEng"

                ItempR = "PCNameEng"


                Unit = "UnitEng"
            End If
            ' Selects FrmValue 9 lines of the current branch and financial period. QuantityT is
            ' the line quantity minus FrmValue 10 returns, QuantityR is the FrmValue 20 quantity,
            ' and NetQuantity subtracts both. Example: 10, 2 and 3 give QuantityT 8, QuantityR 3
            ' and NetQuantity 5. The InvoiceID column shows InvNo, and rows are numbered and
            ' ordered by InvoiceID.
            Ad = New SqlClient.SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY InvoiceID) as S,InvoiceCode,InvNo as InvoiceID,DateGr, ItemID," & ItemR & " as ItemName," & ItempR & " as BranchNameTo," & Unit & " as Unit,Round(Sum(Quantity)-" & QuntityReturnInvoiceRe & ",2) as QuantityT,Round(" & QuntityReturnInvoiceD & ",2) as QuantityR,Round(sum(Quantity)-" & QuntityReturnInvoiceRe & "-" & QuntityReturnInvoiceD & ",2) as NetQuantity from ViewAllInvoice_InvoiceDetails  GROUP BY InvoiceCode, InvoiceID, DateGr, ItemID, " & ItemR & ", PCName, " & Unit & ", PayType,BranchID,FinancialID,WarehouseID,UnitID,FrmValue,PCName,PCNameEng,EmployeeID,SalesManCode,CarID,UserID,InvNo HAVING  FrmValue =9 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " " & SqlTxT & " Order By Cast(InvoiceID as int) ", SqlConstring)
            ' Every parameter is added whether or not its condition was appended. When a combo has
            ' no selection, If(...) sends DBNull.
            With Ad.SelectCommand.Parameters
                .AddWithValue("@FromNo", TxtFromNo.Text)
                .AddWithValue("@ToNo", TxtToNo.Text)
                .AddWithValue("@DateFrom", DTFrom.Text & "")
                .AddWithValue("@DateTo", DTTo.Text & "")
                .AddWithValue("@ItemNo", CmbItemNo.Text)
                .AddWithValue("@ItemName", CmbItemName.Text)
                .AddWithValue("@CustomerName", TxtCustomerName.Text & "")
                .AddWithValue("@DeliveryID", DeliveryID & "")
                .AddWithValue("@SalesManCode", If(CmbNameSalesman.SelectedValue, DBNull.Value))
                .AddWithValue("@CarID", If(CmbCarName.SelectedValue, DBNull.Value))
                .AddWithValue("@UserID", If(CmbUserName.SelectedValue, DBNull.Value))
                .AddWithValue("@EmployeeID", If(CmbEmpName.SelectedValue, DBNull.Value))
            End With

            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first drops the previous rows, including the earlier separator and totals
            ' rows, before the new fill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice_InvoiceDetailsBranches")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches")
            ADDTotal()
            ' Moves the current cell to the last row, which is the totals row when ADDTotal
            ' succeeded.
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs whether or not the query failed, and the wait form is closed in either case.
        Clsmain.DBOperation()
        Myfrm.Close()
    End Sub

    Private Sub MoveRow()
        Try
            If (DGVINVOICE.Rows.Count > 0) Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F7 searches and F4 prints only while the matching button is enabled. Escape closes the
        ' form.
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

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try

            ' Separator and totals rows have an empty InvoiceID and are skipped. The grid's
            ' InvoiceID cell holds InvNo, which GetInvoiceRef converts before the sales invoice
            ' form opens inside the same MDI parent.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim MyFrm As New FrmSalesInvoices
                ' The saved width for "Sales" is applied only when it is not "0".
                If Clsmain.GetSizeWForm("Sales") <> "0" Then MyFrm.Width = Clsmain.GetSizeWForm("Sales")
                MyFrm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                MyFrm.MdiParent = Me.MdiParent
                MyFrm.Show()
            End If
        Catch ex As Exception

        End Try

    End Sub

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
    ''' Picks the report file and title by UI language, and leaves both empty for any other
    ''' language. The report receives Tb as last filled, including the separator and totals rows, so
    ''' it prints the last search as shown.
    ''' </summary>
    Function BTNPRINTED()
        Try


            Dim SrchString As String
            Dim SrchCr As String
            SrchString = ""
            SrchCr = ""

            If (currentLanguage = "ar-Sa") Then
                SrchString = Application.StartupPath & "\ReportDeliveySalesInvoiceQty.rpt"
                SrchCr = ("تقرير كميات فسوحات فواتير المبيعات من تاريخ : " + DTFrom.Text + " إلى تاريخ : " + DTTo.Text) + ""


            ElseIf (currentLanguage = "en-Us") Then
                SrchString = Application.StartupPath & "\ReportDeliveySalesInvoiceQtyEng.rpt"

                SrchCr = "Report Delivery Quantity Sales Invoices From Date : " + DTFrom.Text + " To Date : " + DTTo.Text + ""
            End If


            Dim cls1 As ClsReport
            cls1 = New ClsReport()
            cls1.SetvaluesForReport("", Tb, SrchString, "ViewAllInvoice_InvoiceDetailsBranches")


            Dim MyNewFrm As New FrmMainReport
            MyNewFrm.GetValue(2, SrchCr)
            MyNewFrm.Show()

        Catch ex As Exception

        End Try
    End Function


    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Lets through only Enter (13), NUL (0), Backspace (8) and digits. Every other key is
        ' marked handled and dropped. TxtToNo shares this handler.
        If (Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar) = True)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try


            ' Colours only the NetQuantity cell: pink when positive, yellow when negative, white
            ' when zero. Any exception during the comparison is caught and the style is left
            ' untouched.
            If DGVINVOICE.Rows(e.RowIndex).Cells("NetQuantity").Value > 0 Then


                DGVINVOICE(Me.DGVINVOICE.Columns("NetQuantity").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.LightPink

            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("NetQuantity").Value < 0 Then
                DGVINVOICE(Me.DGVINVOICE.Columns("NetQuantity").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Yellow
            Else
                DGVINVOICE(Me.DGVINVOICE.Columns("NetQuantity").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.White
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub FrmReportOfDeliveryQuntirys_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Permissions are applied here, after Load has filled PermissionString. The initial search
        ' runs only when the user may use Show.
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then FillGridSearch()
    End Sub

    Private Sub CmbItemNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' The item number field always switches the keyboard to English. The item name field
            ' switches it to match the UI language.
            Call SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try


    End Sub


    Private Sub CmbItemName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Call SetKeyboardLanguage("ar-SA")

        ElseIf currentLanguage = "en-Us" Then
            Call SetKeyboardLanguage("en")

        End If
    End Sub
End Class
