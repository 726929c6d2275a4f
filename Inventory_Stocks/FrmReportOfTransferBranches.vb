' Lists stock transfers between branches for the current branch and financial year. FillGridSearch
' builds a WHERE fragment from the filter controls, fills the shared DataSet Tb from
' ViewAllInvoice and binds it to DGVINVOICE. ADDTotal then appends a separator row and a totals
' row, and the RowsAdded handler numbers only the rows above the separator. Permissions loaded in
' the Shown handler gate searching and printing. Printing hands the same Tb to the report viewer,
' so it prints exactly what was last loaded, totals included.
Imports Classes
Imports BasicData
Public Class FrmReportOfTransferBranches
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Tb is shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED. Its "ViewAllInvoice"
    ''' table is cleared and refilled on each search.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmReportEditAdjustment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the start date is preset, from the setting keyed "D". DTTo keeps whatever the
        ' designer gives it.
        DTFrom.Text = Clsmain.GetSetting("D")
        ' Index 0 means no order-type filter. FillGridSearch adds no TypeReturn condition at 0,
        ' and TxtOrderNo is read-only at 0.
        CmbTypeOrder.SelectedIndex = 0
        FillComboBoxes()

    End Sub
    ''' <summary>
    ''' Branches come from BranchsAndWarehouse rows with BWType 0 and warehouses from rows with
    ''' BWType 1. Cost centers come from MainData rows with MFrmValue 5 in the current BranchID. A
    ''' SelectedValue of 0 is what FillGridSearch reads as no filter.
    ''' </summary>
    Sub FillComboBoxes()

        Dim ds As New DataSet
        Dim sqlSRTBranchTo As String = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"

        Clsmain.filldataset(CmbBranchTo, ds, sqlSRTBranchTo, "1")
        CmbBranchTo.SelectedValue = 0


        Dim ds1 As New DataSet
        Dim sqlSrtWarehouseTo As String = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"

        Clsmain.filldataset(CmbWarehouseTo, ds1, sqlSrtWarehouseTo, "1")
        CmbWarehouseTo.SelectedValue = 0


        Dim ds11 As New DataSet
        Dim sqlSrt1 As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""

        Clsmain.filldataset(CmbCostCenter, ds11, sqlSrt1, "1")
        CmbCostCenter.SelectedValue = 0

        ' A user tied to a cost center gets the combo locked to it. Every search is then limited
        ' to that center.
        If CostCenterPosID <> "0" Then


            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

    End Sub

    ''' <summary>
    ''' PermissionString must already be loaded when this runs, which the Shown handler ensures.
    ''' Until then the buttons keep their designer state.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        ' 230,FrmReportEditAmountsTransBetBranchs
        ' 231,FrmReportEditAmountsTransBetBranchs


        Dim PClass As New ClsPermissions


        BtnShow.Enabled = PClass.HasPermission(PermissionString, 230)
        BtnPrint.Enabled = PClass.HasPermission(PermissionString, 231)
    End Sub

    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    ''' <summary>
    ''' Compute sums column T over every row currently in the table, and Val turns the result text
    ''' into a number. Sum ignores empty cells, and an empty table yields "" and so 0. An unknown
    ''' column throws and returns 0. Example: 12.3 + 7.456 = 19.756, which rounds to 19.76.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)

        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Appends two rows to the bound table: a separator, then the totals. If a value cannot be
    ''' stored in its column, the exception is swallowed and the remaining rows are not added.
    ''' </summary>
    Private Sub ADDTotal()

        Try

            Dim oRow1 As DataRow

            oRow1 = Tb.Tables("ViewAllInvoice").NewRow()
            ' DGVINVOICE_RowsAdded stops numbering when it finds this "========" text in BranchTo.
            oRow1("BranchTo") = "========"
            oRow1("DateGr") = "========"
            Tb.Tables("ViewAllInvoice").Rows.Add(oRow1)


            oRow1 = Tb.Tables("ViewAllInvoice").NewRow()

            ' Both sums are taken before this row is added, so the totals never count themselves.
            ' The separator's empty NetInv and Quantity are skipped by Sum.
            oRow1("BranchTo") = Clsmain.GetMsg("TotalN")
            oRow1("NetInv") = SumTotal("NetInv")
            oRow1("Quantity") = SumTotal("Quantity")
            Tb.Tables("ViewAllInvoice").Rows.Add(oRow1)


        Catch ex As Exception

        End Try

    End Sub

    Private Sub FillGridSearch()
        Dim FrmPleaseWait As New FrmPleaseWait
        ' DoEvents lets the wait form paint before the blocking query. The form is closed after
        ' the Try, whether the search succeeds or fails.
        FrmPleaseWait.Show()
        System.Windows.Forms.Application.DoEvents()
        Try

            Dim sqlWhr As String = ""
            Dim BranchTo As String = ""

            ' The destination name column is chosen by language and aliased as BranchTo, so the
            ' grid and the report see one column name.
            If currentLanguage = "ar-Sa" Then
                BranchTo = "BranchTo"
            ElseIf currentLanguage = "en-Us" Then
                BranchTo = "BranchToEng"
            End If

            ' Both numbers give a range, and only From gives an exact match. Only To gives no
            ' number filter. Each fragment starts with "And" because it is appended after the
            ' fixed BranchID and FinancialID conditions.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                sqlWhr = "And InvoiceID  BETWEEN @FromNo AND @ToNo "

            ElseIf TxtFromNo.Text <> "" Then
                sqlWhr = "And InvoiceID  =" & Val(TxtFromNo.Text) & ""

            End If

            ' "/  /" is the text of an empty masked date box. The date range applies only when
            ' both dates are filled.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                sqlWhr = sqlWhr & " And DateGr  BETWEEN @DateFrom AND @DateTo"
            End If


            sqlWhr = sqlWhr & "  And FrmValue=5"

            ' The destination branch is matched on QutationID and the destination warehouse on
            ' PayType.
            If CmbBranchTo.SelectedValue = "0" Then
            Else
                sqlWhr = sqlWhr & "  And QutationID=" & CmbBranchTo.SelectedValue & ""
            End If

            If CmbWarehouseTo.SelectedValue = "0" Then

            Else
                sqlWhr = sqlWhr & "  And PayType=" & CmbWarehouseTo.SelectedValue & ""

            End If

            'CostCenterID
            If CmbCostCenter.SelectedValue = "0" Then

            Else
                ' The list returned by LoadTreeCostCenter is placed inside IN (...), so it must be
                ' a comma-separated set of IDs.
                Dim ProductCategory As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim sqlWhr2 As String = " And CostCenterID  " & " in (" & ProductCategory & ") "
                sqlWhr = sqlWhr & sqlWhr2


            End If

            ' The combo index is used directly as the TypeReturn value. For example, index 2 adds
            ' "And TypeReturn=2".
            If CmbTypeOrder.SelectedIndex <> 0 Then
                sqlWhr = sqlWhr & "  And TypeReturn=" & CmbTypeOrder.SelectedIndex & ""

            End If

            ' The order-number column depends on the type: 1 is ReturnInvoiceID, 2 is BookingID
            ' and 3 is OrderPurchase. At index 0 nothing is added, even if text is present.
            If TxtOrderNo.Text <> "" Then
                If CmbTypeOrder.SelectedIndex = 1 Then
                    sqlWhr = sqlWhr & "  And ReturnInvoiceID=" & Val(TxtOrderNo.Text) & ""
                ElseIf CmbTypeOrder.SelectedIndex = 2 Then
                    sqlWhr = sqlWhr & "  And BookingID=" & Val(TxtOrderNo.Text) & ""
                ElseIf CmbTypeOrder.SelectedIndex = 3 Then
                    sqlWhr = sqlWhr & "  And OrderPurchase=" & Val(TxtOrderNo.Text) & ""
                End If
            End If


            ' The Quantity subquery totals detail lines matched on BranchID, FinancialID,
            ' InvoiceCode and FrmValue. Casting InvoiceID to int sorts numerically, so 9 comes
            ' before 10.
            Ad = New SqlClient.SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID,DateGr," & BranchTo & " as BranchTo,Note,(Select Sum(Quantity) from dbo.ViewAllInvoice_InvoiceDetails where dbo.ViewAllInvoice_InvoiceDetails.BranchID=dbo.ViewAllInvoice.BranchID and dbo.ViewAllInvoice_InvoiceDetails.FinancialID=dbo.ViewAllInvoice.FinancialID and dbo.ViewAllInvoice_InvoiceDetails.InvoiceCode=dbo.ViewAllInvoice.InvoiceCode and dbo.ViewAllInvoice_InvoiceDetails.FrmValue=dbo.ViewAllInvoice.FrmValue) As Quantity,NetInv from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & sqlWhr & " order by Cast(InvoiceID as int) ", SqlConstring)
            ' All four parameters are added on every run with the raw text-box values. The SQL
            ' uses only those its fragments name.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)

            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clear also removes the separator and totals rows left by the previous search before
            ' the refill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            Me.DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")

            ' Totals must come after the fill. MoveRow then selects the last row, which is the
            ' totals row.
            ADDTotal()
            MoveRow()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Clsmain.DBOperation()


        FrmPleaseWait.Close()

    End Sub
    ''' <summary>
    ''' Moving the current cell to the last row's InvoiceID scrolls the grid to the totals. Any
    ''' failure is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try

            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 and F4 run only when the matching button is enabled. With no Return, the function gives
    ''' False, so every key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean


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


            ' The separator and totals rows have empty InvoiceID, so double-clicking them opens
            ' nothing. A null cell value throws and is swallowed.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim FrmReportM As New FrmTransferBranches

                ' The width saved under "TrRe" is applied unless it is "0".
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    FrmReportM.Width = Clsmain.GetSizeWForm("TrRe")
                End If

                ' InvoiceID here is the InvNo alias. GetInvoiceRef converts it before it is
                ' passed, with 0, to FrmTransferBranches.
                FrmReportM.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))

                FrmReportM.MdiParent = Me.MdiParent
                FrmReportM.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog.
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

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' The .rpt file is picked from the startup folder by language, and the criteria caption shows
    ''' both date bounds. Tb is passed as "ViewAllInvoice", so the report holds the grid rows plus
    ''' separator and totals. CriteriaReport is passed empty.
    ''' </summary>
    Public Function BTNPRINTED() As Object
        Try
            Dim CriteriaReport As String = ""
            Dim ReportName As String = ""
            Dim RepCriteria As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\ReportTransferBranches.rpt"
                RepCriteria = " تقرير تحويلات الكميات بين الفروع من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\ReportTransferBranchesEng.rpt"
                RepCriteria = " Report Of Transfers Branches From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim ClsReport As New Reports.ClsReport
            ClsReport.SetvaluesForReport(CriteriaReport, Tb, ReportName, "ViewAllInvoice")
            Dim ReportM As New Reports.FrmMainReport
            ReportM.GetValue(2, RepCriteria)
            ReportM.Show()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The three number boxes share this filter. It lets Enter, character 0, Backspace and digits
    ''' through and blocks everything else, so "12a" cannot be typed.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtOrderNo.KeyPress, TxtToNo.KeyPress
        If Asc(e.KeyChar) <> Keys.Enter AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> Keys.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "1". A result other than "0" is selected in
    ''' the combo, and errors such as a value not in the list are ignored.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "1"

                FrmSearchData.ShowDialog()

                If FrmSearchData.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FrmSearchData.NOR
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Only the NetInv cell of the row being formatted is colored. Header calls with RowIndex -1
    ''' throw and are swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            DGVINVOICE.Item(DGVINVOICE.Columns("NetInv").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every add renumbers column S from 1 across all rows until the separator. For example, three
    ''' transfers get 1, 2 and 3, while the separator and totals get no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim count As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If (Convert.ToString(row.Cells("BranchTo").Value) = "========") Then
                        Exit For
                    End If
                    row.Cells("S").Value = count
                    count = count + 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Permissions are loaded first, and the grid is filled only when showing is allowed. The
    ''' permissions also gate the buttons and the F7 and F4 keys.
    ''' </summary>
    Private Sub FrmReportOfTransferBranches_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The permission string is read for the logged-in user in the current branch. It must be
        ' set before SetThisFormPermissions checks it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled Then
            FillGridSearch()
        End If

    End Sub

    ''' <summary>
    ''' This is the same Ctrl lookup as for cost centers, using search mode "16".
    ''' </summary>
    Private Sub CmbBranchTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchTo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "16"

                FrmSearchData.ShowDialog()

                If FrmSearchData.NOR <> "0" Then
                    CmbBranchTo.SelectedValue = FrmSearchData.NOR
                End If
        End Select

    End Sub


    ''' <summary>
    ''' This is the same Ctrl lookup, using search mode "14" for warehouses.
    ''' </summary>
    Private Sub CmbWarehouseTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouseTo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "14"

                FrmSearchData.ShowDialog()

                If FrmSearchData.NOR <> "0" Then
                    CmbWarehouseTo.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub

    Private Sub CmbWarehouseTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbWarehouseTo.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' The order number can be edited only once an order type other than index 0 is chosen, which
    ''' is the only case in which FillGridSearch uses it.
    ''' </summary>
    Private Sub CmbTypeOrder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypeOrder.SelectedIndexChanged
        If (Me.CmbTypeOrder.SelectedIndex) = 0 Then
            Me.TxtOrderNo.ReadOnly = True
        Else
            Me.TxtOrderNo.ReadOnly = False
        End If


    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
End Class
