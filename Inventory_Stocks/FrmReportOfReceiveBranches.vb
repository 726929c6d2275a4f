' Builds a report of branch receive records (FrmValue 6) from the ViewAllInvoice view, with
' filters for numbers, dates, cost centre, price, target branch, transfer number and target
' warehouse. Load fills the filter combos. Shown reads the user's permission string, enables Show
' and Print, and runs a first search if Show is allowed. FillGridSearch refills the shared DataSet
' Tb, binds it to the grid, then appends a separator row and a totals row. Printing passes the
' same Tb to the report, so it prints whatever the last search loaded, totals rows included.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Data.DataRow
Imports Classes
Imports PointOfSales
Imports Accounting
Imports Purchases
Imports BasicData
Imports Reports
Public Class FrmReportOfReceiveBranches

    ''' <summary>
    ''' Shared helper used for settings, messages, combo filling, the cost-centre list and the
    ''' closing DB operation.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED; its "ViewAllInvoice" table is
    ''' cleared and refilled on each search.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' Pressing Ctrl opens the lookup dialog with code "1"; a returned NOR of "0" means nothing was
    ''' picked, so the combo keeps its value, and On Error Resume Next skips any error raised here.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim Ss As New FrmSearchData
                Ss.Frm = "1"
                Ss.ShowDialog()
                If Ss.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Ss.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl lookup as the cost-centre combo, using dialog code "16" for the target branch.
    ''' </summary>
    Private Sub CmbBranchTo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchTo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim Ss As New FrmSearchData
                Ss.Frm = "16"
                Ss.ShowDialog()
                If Ss.NOR <> "0" Then
                    CmbBranchTo.SelectedValue = Ss.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same Ctrl lookup, using dialog code "14" for the target warehouse.
    ''' </summary>
    Private Sub CmbWarehouseTo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouseTo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim Ss As New FrmSearchData
                Ss.Frm = "14"
                Ss.ShowDialog()
                If Ss.NOR <> "0" Then
                    CmbWarehouseTo.SelectedValue = Ss.NOR
                End If
        End Select
    End Sub


    ''' <summary>
    ''' The start date comes from setting "D"; price index 0 is the entry FillGridSearch treats as
    ''' no price filter.
    ''' </summary>
    Private Sub FrmReportOfReceiveBranches_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        CmbPrice.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Each combo is set to value 0 after filling, which FillGridSearch reads as "no filter";
    ''' BWType 0 rows feed the branch combo and BWType 1 rows the warehouse combo.
    ''' </summary>
    Public Sub FillComboBoxes()

        Dim TDo As New DataSet
        Dim Sql As String = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
            Clsmain.filldataset(CmbBranchTo, TDo, Sql, "1")
            CmbBranchTo.SelectedValue = 0
        Dim TD As New DataSet
        Sql = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
            Clsmain.filldataset(CmbWarehouseTo, TD, Sql, "1")
            CmbWarehouseTo.SelectedValue = 0

        Dim T As New DataSet
        ' Cost centres are limited to the current BranchID.
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
            Clsmain.filldataset(CmbCostCenter, T, Sql, "1")
            CmbCostCenter.SelectedValue = 0
            ' When a fixed cost centre is set, the combo is locked to it, so every search is
            ' filtered by that cost centre.
            If (CostCenterPosID <> "0") Then
                CmbCostCenter.Enabled = False
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If


    End Sub
    ''' <summary>
    ''' Codes 232 and 233 decide the buttons; ProcessCmdKey checks the same Enabled flags, so F7 and
    ''' F4 follow these permissions too.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim P As New ClsPermissions
        BtnShow.Enabled = P.HasPermission(PermissionString, 232)
        BtnPrint.Enabled = P.HasPermission(PermissionString, 233)
    End Sub

    ''' <summary>
    ''' Sums column T over every row of the table and rounds to 2 places, e.g. 10.456 and 2 give
    ''' 12.46; an empty table yields an empty result that Val turns into 0, and any error, such as a
    ''' missing table, returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' The separator row has NetInv 0 and no Quantity, so it does not change the sums taken right
    ''' after it is added. Its "========" text is also where RowsAdded stops numbering. The totals
    ''' row must come last, and this should run once per fill, because a second call would count the
    ''' earlier totals row.
    ''' </summary>
    Private Sub ADDTotal()
        Try

        Dim Np As DataRow
        Np = Tb.Tables("ViewAllInvoice").NewRow
        Np.Item("BranchTo") = "========"
        Np.Item("DateGr") = "========"
        Np.Item("NetInv") = 0
        Tb.Tables("ViewAllInvoice").Rows.Add(Np)
        Np = Tb.Tables("ViewAllInvoice").NewRow
        Np.Item("BranchTo") = Clsmain.GetMsg("TotalN")
        Np.Item("NetInv") = SumTotal("NetInv")
        Np.Item("Quantity") = SumTotal("Quantity")
        Tb.Tables("ViewAllInvoice").Rows.Add(Np)

        Catch ex As Exception

        End Try
    End Sub

    Dim adjuR As String = ""
    Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    ''' <summary>
    ''' Builds the extra WHERE text in Sqlst, with the user's text values passed as parameters in
    ''' Params, then runs the query. A wait form stays open until the end, whether or not the query
    ''' succeeds.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim F As New FrmPleaseWait : F.Show() : Application.DoEvents()


        Try

            Dim Sqlst As String = ""
            Dim FieldName As String = ""
            Dim Params As New List(Of SqlParameter)
            ' The branch-name column is chosen by UI language and aliased to BranchTo, so the grid
            ' and report always see the same column name.
            If currentLanguage = "ar-Sa" Then
                FieldName = "BranchTo"

            ElseIf currentLanguage = "en-Us" Then
                FieldName = "BranchToEng"
            End If


            ' Both numbers give a range; only the From number gives an exact match; only the To
            ' number adds no number filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Sqlst = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
                Params.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                Params.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            ElseIf TxtFromNo.Text <> "" Then
                Sqlst = "And InvoiceID  =CAST(@FromNo AS bigint)"
                Params.Add(New SqlParameter("@FromNo", TxtFromNo.Text))

            End If

            ' "/  /" is the text of an empty masked date, so the date range applies only when both
            ' dates are filled.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Sqlst &= " And DateGr  BETWEEN @DateFrom AND @DateTo"
                Params.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                Params.Add(New SqlParameter("@DateTo", DTTo.Text))

            End If

            ' A value of "0" means no cost centre; otherwise the list text returned by
            ' LoadTreeCostCenter is placed inside IN (...).
            If CmbCostCenter.SelectedValue = "0" Then

            Else
                Dim Sql As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim CodeString As String = " And CostCenterID  in (" & Sql & ") "
                Sqlst &= CodeString

            End If
            ' Index 0 means all prices; index n filters PriceID n-1, e.g. index 2 gives PriceID=1.
            If CmbPrice.SelectedIndex <> 0 Then

                Sqlst &= " And PriceID=" & CmbPrice.SelectedIndex - 1 & ""

            End If


            Sqlst &= "  And FrmValue=6"

            ' The chosen target branch is matched against the QutationID column.
            If CmbBranchTo.SelectedValue = "0" Then

            Else
                Sqlst &= "  And QutationID=" & CmbBranchTo.SelectedValue & ""
            End If

            If TxtTransferNo.Text <> "" Then

                Sqlst &= "  And ReturnInvoiceID=CAST(@TransferNo AS bigint)"
                Params.Add(New SqlParameter("@TransferNo", TxtTransferNo.Text))

            End If

            ' The chosen target warehouse is matched against the PayType column.
            If CmbWarehouseTo.SelectedValue = "0" Then

            Else
                Sqlst &= "  And PayType=" & CmbWarehouseTo.SelectedValue & ""
            End If


            ' The Quantity subquery sums detail lines that share branch, financial year, invoice
            ' code and FrmValue with each header row. Rows are always limited to the current
            ' BranchID and FinancialID and sorted by InvoiceID as a number.
            Ad = New SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID,DateGr," & FieldName & " as BranchTo,(Select Sum(Quantity) from dbo.ViewAllInvoice_InvoiceDetails where dbo.ViewAllInvoice_InvoiceDetails.BranchID=dbo.ViewAllInvoice.BranchID and dbo.ViewAllInvoice_InvoiceDetails.FinancialID=dbo.ViewAllInvoice.FinancialID and dbo.ViewAllInvoice_InvoiceDetails.InvoiceCode=dbo.ViewAllInvoice.InvoiceCode and dbo.ViewAllInvoice_InvoiceDetails.FrmValue=dbo.ViewAllInvoice.FrmValue) As Quantity,NetInv,Note from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & Sqlst & " Order By Cast(InvoiceID as int) ", SqlConstring)
            For Each P As SqlParameter In Params
                Ad.SelectCommand.Parameters.Add(P)
            Next
            cmd = New SqlCommandBuilder(Ad)

            ' Clearing first stops rows from piling up across searches. The totals are added after
            ' binding so they appear as the last grid rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            Call ADDTotal()
            Call MoveRow()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Runs after both success and failure, before the wait form closes.
        Call Clsmain.DBOperation()
        F.Close()

    End Sub
    ''' <summary>
    ''' Moving to the last row, the totals row, scrolls the grid to the bottom; any error is
    ''' ignored.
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
    ''' F7 searches and F4 prints only when the matching button is enabled; Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridSearch()
            Else

            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' The separator and totals rows have an empty InvoiceID, so double-clicking them opens
    ''' nothing. For other rows the number is turned into a reference by GetInvoiceRef and opened in
    ''' the receive form, using the stored width "TrRe" unless it is "0".
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim F As New FrmReceivesBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    F.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                F.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                F.MdiParent = Me.MdiParent
                F.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the Arabic or English report file and subtitle by language and hands Tb's
    ''' "ViewAllInvoice" table to the report, with an empty title.
    ''' </summary>
    Function BTNPRINTED()



        Dim Xs3 As String = ""
        Try
            Dim RepTitle As String = ""
            Dim RepType As String = ""
            Dim StrNumPage As String = ""
            If currentLanguage = "ar-Sa" Then
                RepType = Application.StartupPath + "\ReportRececiveBranches.rpt"
                StrNumPage = " تقرير إستلامات الكميات بين الفروع من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""

            ElseIf currentLanguage = "en-Us" Then
                RepType = Application.StartupPath + "\ReportRececiveBranchesEng.rpt"
                StrNumPage = " Report of Receive Branches From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""

            End If

            Dim ClsRep As New ClsReport
            Call ClsRep.SetvaluesForReport(RepTitle, Tb, RepType, "ViewAllInvoice")
            Dim Rep As New FrmMainReport
            Call Rep.GetValue(2, StrNumPage)
            Rep.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Lets only digits, Enter (13), Backspace (8) and character 0 through, so the number boxes
    ''' receive numeric text.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress, TxtTransferNo.KeyPress
        If (Asc(e.KeyChar) <> 13) AndAlso (Asc(e.KeyChar) <> 0) AndAlso (Asc(e.KeyChar) <> 8) AndAlso Not (IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Gives the NetInv cell of each formatted row a lavender background.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try

            DGVINVOICE(DGVINVOICE.Columns("NetInv").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Renumbers column S from 1 after each add and stops at the separator, so only data rows get
    ''' numbers, e.g. three records get 1, 2 and 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try

            Dim id As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If row.Cells("BranchTo").Value = "========" Then
                        Exit For
                    Else
                        row.Cells("S").Value = id
                        id = id + 1
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Permissions are read here, after Load has filled the combos, so the automatic first search
    ''' sees its default filters.
    ''' </summary>
    Private Sub FrmReportOfReceiveBranches_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then
            Call FillGridSearch()
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub TxtToNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtToNo.TextChanged

    End Sub
End Class
