' Builds a per-item report of the quantities that came in and went out over a date range, then
' derives monthly averages, a net figure and a required-quantity column from them. FillGridAccount
' turns the form's filters into SQL and embeds the correlated SUM subqueries that GetSum builds.
' It fills the shared DataSet Tb, lets SumQty compute the derived columns, drops items with no
' movement, appends a separator row and a total row through ADDTotal, and binds the table to the
' grid. BTNPRINTED hands the same Tb table to the report, so the printed report matches the grid,
' totals included. The Show and Print buttons, and the F7/F4 shortcuts that check their Enabled
' flags, follow the permissions loaded when the form is shown.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmItemRequierdQuantitySales
    ''' <summary>
    ''' Shared helper instance used for lookups, settings, messages, combo filling and the
    ''' group-tree expansion that the filters rely on.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single table "ViewMovementItemsR". FillGridAccount refills it, SumQty and ADDTotal
    ''' edit it, the grid binds to it, and the report reads it, so every one of these must use the
    ''' same table name.
    ''' </summary>
    Dim Tb As New DataSet

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enables Show and Print from PermissionString, which must be loaded first. The Shown handler
    ''' does that, and ProcessCmdKey tests the same Enabled flags before running F7 or F4.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Chk As New ClsPermissions
        BtnShow.Enabled = Chk.HasPermission(PermissionString, 234)
        BtnPrint.Enabled = Chk.HasPermission(PermissionString, 235)
    End Sub
    ''' <summary>
    ''' Runs the whole report: it builds the WHERE/ORDER BY text in Inv, runs one SELECT with
    ''' per-item in/out subqueries, computes derived columns, removes empty rows, adds totals and
    ''' binds the result. Show is disabled while it runs and re-enabled after the Try block, whether
    ''' or not the query failed.
    ''' </summary>
    Private Sub FillGridAccount()
        Dim FrmPleaseWait As New FrmPleaseWait
        FrmPleaseWait.Show()
        ' Lets the wait form paint before the blocking database work starts.
        Application.DoEvents()
        Dim Ch As String
        Dim cH3 As String
        Dim NField As String = ""
        Dim NField1 As String = ""
        Dim NField2 As String = ""
        Dim Inv As String = ""
        ' Picks the Arabic or English name columns. Only these two language codes are handled.
        If currentLanguage = "ar-Sa" Then
            NField2 = "ItemName"
            NField = "MName"
            NField1 = "MName"

        ElseIf currentLanguage = "en-Us" Then
            NField2 = "ItemNameEng"
            NField = "MNameEng"
            NField1 = "MNameEng"
        End If
        BtnShow.Enabled = False
        Dim Qty As String = ""
        Try
            ' A selected value of "0" means no group filter. Otherwise the result of LoadTreeGroup
            ' is placed inside an IN list, so it has to be a comma-separated list of codes.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Ch = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Inv = Inv & " And MDCodeGroup  in (" & Ch & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                cH3 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Inv = Inv & " And MDCodeGroup1  in (" & cH3 & ") "
            End If

            ' Both bounds give a range, and a single bound matches that exact ItemID. The values
            ' go in as parameters added further down.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Inv = Inv & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Inv = Inv & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Inv = Inv & " And ItemID = @ItemToNo"
            End If

            ' Matches the typed text anywhere in either the Arabic or the English item name,
            ' whichever language is active.
            If CmbItemName.Text.Trim <> "" Then
                Inv = Inv & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If

            If CmbClass.SelectedValue = 0 Then
            Else
                Inv = Inv & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            ' Index 0 means all types, and the other indexes are shifted by one, so index 1
            ' filters TypeItems=0 and index 2 filters TypeItems=1.
            If CmbType.SelectedIndex = 0 Then
            Else
                Inv = Inv & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' Keeps only items that appear on documents of one kind (FrmValue) in this branch and
            ' financial period. This check is not limited by date or warehouse. Each index uses
            ' the same FrmValue that GetSum uses for that index: for example, index 1 → 9, which
            ' GetSum counts on the out side.
            If CmbOrderDoc.SelectedIndex = 1 Then
                Inv = Inv & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=9 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                Inv = Inv & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=12 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                Inv = Inv & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=5 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 4 Then
                Inv = Inv & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=6 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 5 Then
                Inv = Inv & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=10 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 6 Then
                Inv = Inv & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=13 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 7 Then
                Inv = Inv & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=4 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 8 Then
                Inv = Inv & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=3 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 9 Then
                Inv = Inv & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=23 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 10 Then
                Inv = Inv & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=24 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 11 Then
                Inv = Inv & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=1 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 12 Then
                Inv = Inv & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=2 and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "))"

            End If


            ' ORDER BY goes last because Inv is appended after the WHERE clause. All filter
            ' clauses must come before this point.
            If CmbOrder.SelectedIndex = 0 Then
                Inv = Inv & " Order by ItemID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                Inv = Inv & " Order by ItemName"
            ElseIf CmbOrder.SelectedIndex = 2 Then
                ' Groups is the alias of the group-name subquery in the select list, which SQL
                ' Server accepts in ORDER BY.
                Inv = Inv & " Order by Groups"
            End If
            Dim Con As New SqlConnection
            Dim Comm As New SqlCommand
            Con.ConnectionString = SqlConstring
            Con.Open()
            Comm = Con.CreateCommand
            Comm.CommandType = CommandType.Text
            ' QtyIn and QtyOut come from the GetSum subqueries, wrapped in Round(...,2) and
            ' isnull(...,0). QtyMuIn, QtyMuOut, QtyC and QtyR are selected as 0.00 placeholders so
            ' the table has those columns for SumQty to fill. "ID<> 0" lets every appended clause
            ' start with And.
            Comm.CommandText = "Select ItemID," & NField2 & " as ItemName," _
                               & "(Select " & NField1 & " from MainData where MainData.MDCode=Items.MDCodeUnit and MFrmValue=1) as Units," _
                               & "(Select " & NField & "  from MainData where MainData.MDCode=Items.MDCodeGroup and MFrmValue=2) as Groups," _
                               & "isnull(Round( " & GetSum("I") & ",2),0)  as QtyIn,0.00 as QtyMuIn," _
                               & "isnull(Round( " & GetSum("O") & ",2),0)  as QtyOut,0.00 as QtyMuOut,0.00 as QtyC,0.00 as QtyR from Items where  ID<> 0" & Inv & ""
            ' All three parameters are always added, so any combination of the clauses appended
            ' above finds its values.
            Comm.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Comm.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Comm.Parameters.AddWithValue("@ItemName", CmbItemName.Text)


            Dim Da As SqlDataAdapter
            ' The adapter is built from the text, then its SelectCommand is replaced with Comm so
            ' the parameters added above are actually sent.
            Da = New SqlDataAdapter(Comm.CommandText, Con)
            Da.SelectCommand = Comm
            ' Clears the rows of the previous run so a new Fill does not append to them.
            Tb.Clear()
            Da.Fill(Tb, "ViewMovementItemsR")
            ' SumQty runs before the empty-row check and before ADDTotal, so the totals include
            ' the derived columns.
            Call SumQty()
            Dim I As Integer
            For I = 0 To Tb.Tables("ViewMovementItemsR").Rows.Count - 1
                ' Drops items with zero in and zero out. After Fill the rows are Unchanged, so
                ' Delete only marks them. They stay in the collection until AcceptChanges, which
                ' keeps the index loop stable.
                If Val(Tb.Tables("ViewMovementItemsR").Rows(I).Item("QtyIn")) = 0 And Val(Tb.Tables("ViewMovementItemsR").Rows(I).Item("QtyOut")) = 0 Then
                    Tb.Tables("ViewMovementItemsR").Rows(I).BeginEdit()
                    Tb.Tables("ViewMovementItemsR").Rows(I).Delete()
                End If
            Next
            Tb.Tables("ViewMovementItemsR").AcceptChanges()


            DGVINVOICE.DataSource = Tb.Tables("ViewMovementItemsR")
            Con.Close()
            ' Totals are added after binding. The table is already the DataSource, so the new rows
            ' show in the grid.
            ADDTotal()
            ' Moves the current cell to the last row, the totals row, so the grid shows it.
            Call MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        BtnShow.Enabled = True
        Clsmain.DBOperation()
        FrmPleaseWait.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the derived columns for each row: QtyC = QtyIn − QtyOut; QtyMuIn and QtyMuOut are the
    ''' in and out quantities divided by the number of months; QtyR = QtyMuIn − QtyC/months.
    ''' Example: QtyIn 120, QtyOut 30, 3 months gives QtyC 90, QtyMuIn 40, QtyMuOut 10, QtyR 40 − 30
    ''' = 10. Algebraically QtyR equals QtyOut/months, apart from rounding.
    ''' </summary>
    Public Sub SumQty()
        Dim ConQrtyOur As String = 0
        Dim NumMonths As Integer
        ' Counts calendar months inclusively. A range that touches three calendar months gives
        ' DateDiff 2, so NumMonths is 3.
        NumMonths = Val(DateDiff("M", DTFrom.Text, DTTo.Text)) + 1
        For II = 0 To Tb.Tables("ViewMovementItemsR").Rows.Count - 1
            Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyC") = Math.Round(Val(Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyIn")) - Val(Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyOut")), 2)
            ' The zero guard covers only the two average columns.
            If Val(NumMonths) > 0 Then
                Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyMuIn") = Math.Round(Val(Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyIn")) / Val(NumMonths), 2)
                Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyMuOut") = Math.Round(Val(Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyOut")) / Val(NumMonths), 2)
            Else
                Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyMuIn") = 0
                Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyMuOut") = 0

            End If

            ConQrtyOur = Math.Round(Val(Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyC")) / Val(NumMonths), 2)

            Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyR") = Math.Round(Val(Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyMuIn")) - Val(Val(Tb.Tables("ViewMovementItemsR").Rows(II).Item("QtyC")) / Val(NumMonths)), 2)

        Next
    End Sub
    ''' <summary>
    ''' Returns SQL text, not a number: a correlated subquery that sums
    ''' (Quantity+QuantityBouns)*QuantityFull for the outer Items row. The sum covers invoices of
    ''' this branch and financial period, between DTFrom and DTTo, of the document kinds chosen by
    ''' CmbOrderDoc, optionally for one warehouse. NoR "I" uses the in list and "O" uses the out
    ''' list. The caller wraps the text in Round and isnull.
    ''' </summary>
    Public Function GetSum(ByVal NoR As String)
        GetSum = ""
        Dim WareID As String = ""
        Dim Invoices As String = ""
        Dim InvoicesOut As String = ""
        ' The warehouse condition is appended inside both subqueries, so both sums count that
        ' warehouse only.
        If CmbWarehouse.SelectedValue = 0 Then
        Else
            WareID = WareID & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
        End If
        ' Index 0 counts every listed kind on both sides. Each other index narrows to one FrmValue
        ' on one side, matching the ItemID filter in FillGridAccount. "-1" fills the unused side
        ' so its IN list is never empty, since an empty IN () is not valid SQL.
        If CmbOrderDoc.SelectedIndex = 0 Then
            Invoices = "1,3,6,10,12,24"
            InvoicesOut = "2,4,5,9,13"
        ElseIf CmbOrderDoc.SelectedIndex = 1 Then
            Invoices = "-1"
            InvoicesOut = "9"
        ElseIf CmbOrderDoc.SelectedIndex = 2 Then
            Invoices = "12"
            InvoicesOut = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 3 Then
            Invoices = "-1"
            InvoicesOut = "5"
        ElseIf CmbOrderDoc.SelectedIndex = 4 Then
            Invoices = "6"
            InvoicesOut = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 5 Then
            Invoices = "10"
            InvoicesOut = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 6 Then
            Invoices = "-1"
            InvoicesOut = "13"
        ElseIf CmbOrderDoc.SelectedIndex = 7 Then
            Invoices = "-1"
            InvoicesOut = "4"
        ElseIf CmbOrderDoc.SelectedIndex = 8 Then
            Invoices = "3"
            InvoicesOut = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 9 Then
            Invoices = "-1"
            InvoicesOut = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 10 Then
            Invoices = "24"
            InvoicesOut = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 11 Then
            Invoices = "1"
            InvoicesOut = "-1"
        ElseIf CmbOrderDoc.SelectedIndex = 12 Then
            Invoices = "-1"
            InvoicesOut = "2"
        End If

        ' The ProductItem clauses only affect rows whose FrmValue is 25, 26 or 28 (and 23 on the
        ' out side). For any other FrmValue, the first half of each OR is already true. Where a
        ' condition applies, the in side and the out side test ProductItem in opposite ways.
        If NoR = "I" Then
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID " & " and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValue in (" & Invoices & ") " & " and DateGr>='" & DTFrom.Text & "' and DateGr<='" & DTTo.Text & "' " & "  and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0') " & " and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') " & " and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') " & WareID & "))"
        End If
        If NoR = "O" Then
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID" & " and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " " & " and FinancialID=" & FinancialID & " and  FrmValue in (" & InvoicesOut & ") " & "  and DateGr>='" & DTFrom.Text & "' and DateGr<='" & DTTo.Text & "' " & " and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')" & " and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') " & "  and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') " & WareID & "))"
            ' For all documents (index 0) and for index 9, the out total also adds rows with
            ' FrmValue 23 whose ProductItem is not '0'. Index 9 has "-1" in both lists, so this
            ' added subquery is its only source of quantity.
            If CmbOrderDoc.SelectedIndex = 0 Or CmbOrderDoc.SelectedIndex = 9 Then
                GetSum = GetSum & "+" & "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID" & " and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & "  and FinancialID=" & FinancialID & " and  FrmValue =23 " & " and DateGr>='" & DTFrom.Text & "' and DateGr<='" & DTTo.Text & "' and AllInvoicesDetails.ProductItem<>'0' " & WareID & "))"
            End If

        End If
    End Function
    ''' <summary>
    ''' Sums column T over the rows now in the table, rounded to 2 places. Val turns an empty
    ''' (DBNull) result into 0, and any Compute error also yields 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewMovementItemsR").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Renumbers column S from 1 each time rows are added, skipping the grid's new-row placeholder.
    ''' It stops at the "=======" separator, so the separator and the totals row get no sequence
    ''' number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim I As Integer = 1
        For Each actRow As DataGridViewRow In DGVINVOICE.Rows
            If Not actRow.IsNewRow Then
                If actRow.Cells("ItemName").Value = "=======" Then
                    Exit For
                Else
                    actRow.Cells("S").Value = I
                End If
                I += 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Appends a visual separator row and then a totals row. The separator's quantity columns are
    ''' 0, so adding it before SumTotal runs leaves the sums unchanged. The totals row has an empty
    ''' ItemID, which the double-click handler checks.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim Rowa As DataRow = Tb.Tables("ViewMovementItemsR").NewRow()
            Rowa("ItemID") = "====="
            Rowa("ItemName") = "======="
            Rowa("QtyIn") = 0
            Rowa("QtyMuIn") = 0
            Rowa("QtyOut") = 0
            Rowa("QtyMuOut") = 0
            Rowa("QtyC") = 0
            Rowa("QtyR") = 0
            Tb.Tables("ViewMovementItemsR").Rows.Add(Rowa)
            Rowa = Tb.Tables("ViewMovementItemsR").NewRow()
            Rowa("ItemID") = ""
            Rowa("ItemName") = Clsmain.GetMsg("TotalN")
            Rowa("QtyOut") = SumTotal("QtyOut")
            Rowa("QtyMuOut") = SumTotal("QtyMuOut")
            Rowa("QtyIn") = SumTotal("QtyIn")
            Rowa("QtyMuIn") = SumTotal("QtyMuIn")
            Rowa("QtyC") = SumTotal("QtyC")
            Rowa("QtyR") = SumTotal("QtyR")
            Tb.Tables("ViewMovementItemsR").Rows.Add(Rowa)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets defaults before the permission check in Shown: the start date from the stored setting
    ''' "D", sort by item name (index 1), all document kinds (index 0) and all types (index 0).
    ''' </summary>
    Private Sub FrmItemRequierdQuantitySales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbOrder.SelectedIndex = 1
        CmbOrderDoc.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        Call FillComboBoxes()
    End Sub
    ''' <summary>
    ''' Ctrl opens the item search dialog and copies the chosen number into the box. With On Error
    ''' Resume Next, any failure just leaves the text as it was.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemFromNo.Text = FrmSearchData.NOR
        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemToNo.Text = FrmSearchData.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Same lookup as the number boxes, but it takes the chosen name (NAMER) instead of the number.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemName.Text = FrmSearchData.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' Opens a lookup and selects the returned code in the combo. A returned "0" leaves the current
    ''' selection unchanged.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "10"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR = "0" Then
                Else
                    CmbGroups.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "11"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR = "0" Then
                Else
                    CmbClass.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "13"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR = "0" Then
                Else
                    CmbCompany.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "14"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR = "0" Then
                Else
                    CmbWarehouse.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Loads the lookup combos and sets each to value 0. FillGridAccount and GetSum test for 0 to
    ''' skip that filter, so a fresh form filters nothing. The warehouse list is limited to the
    ''' current branch.
    ''' </summary>
    Public Sub FillComboBoxes()
        Call Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim Da, DaOrgo, DaClass, DaCompany As DataSet
        Dim Ch As String
        DaOrgo = New DataSet
        Ch = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Call Clsmain.filldataset(CmbGroups, DaOrgo, Ch, "1")
        CmbGroups.SelectedValue = 0

        Da = New DataSet
        Ch = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Call Clsmain.filldataset(CmbClass, DaOrgo, Ch, "1")
        CmbClass.SelectedValue = 0

        DaCompany = New DataSet
        Ch = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Call Clsmain.filldataset(CmbCompany, DaCompany, Ch, "1")
        CmbCompany.SelectedValue = 0

        DaClass = New DataSet
        Ch = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Call Clsmain.filldataset(CmbWarehouse, DaClass, Ch, "1")
        CmbWarehouse.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Enter moves focus as Tab does. F4 and F7 run Print and Show only while their buttons are
    ''' enabled, and Escape closes the form. The function returns False for every key, so the key
    ''' still reaches normal processing after these actions.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else

            End If
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridAccount()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call FillGridAccount()

    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub BtnPrint1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints only when the grid has rows. It picks the Arabic or English report file and a heading
    ''' with the date range, then passes the whole Tb DataSet and table name to the report class, so
    ''' the separator and totals rows are printed too.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim PathReport As String = ""
                Dim H As String = ""
                If currentLanguage = "ar-Sa" Then
                    PathReport = Application.StartupPath & "\ItemsRequiredQuantitySales.rpt"
                    H = " تقرير الكميات المطلوبة حسب المبيعات : " & DTFrom.Text & " إلى تاريخ :" & DTTo.Text & ""
                ElseIf currentLanguage = "en-Us" Then
                    PathReport = Application.StartupPath & "\ItemsRequiredQuantitySalesEng.rpt"
                    H = " Report Quantities Required By Sales From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                End If
                Dim Cls As New Reports.ClsReport

                Cls.SetvaluesForReport("", Tb, PathReport, "ViewMovementItemsR")
                Dim Frm1 As New Reports.FrmMainReport
                Frm1.GetValue(2, H)
                Frm1.Show()
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Opens the movement form for the clicked item as a sibling in the same MDI parent. The ItemID
    ''' is stored in ItemNo before that form is created and shown. The totals row has an empty
    ''' ItemID, so it opens nothing.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "" Then
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                Dim Frm1 As New FrmMovementItems
                Frm1.MdiParent = Me.MdiParent
                Frm1.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmItemRequierdQuantitySales_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Permissions load here, after Load has filled the combos. The first fill of the grid then
        ' runs when Show is enabled. DTTo starts empty, and the fill fails without a date, so the
        ' first fill waits for one.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call SetThisFormPermissions()
        If BtnShow.Enabled = True And IsDate(DTTo.Text) Then
            FillGridAccount()
        End If
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the interface language so item names can be typed
    ''' directly.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Item numbers are always typed with the English layout, whatever the interface language.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Call SetKeyboardLanguage("en")

        Catch ex As Exception

        End Try
    End Sub
End Class
