' Expands a composite item into its component lines in a job-order invoice grid, prints the
' invoice and received-items reports, and looks up an item by barcode or batch to fill the
' item-entry controls. loadDispalyItemJoin reads component rows from View_ItemsJoin and either
' appends them to TbD, which is bound to DGVINVOICE, or uses IsValisJoin to find and rescale rows
' already in the grid. Component rows carry a ProductItem other than "0", and IsValisProPrint uses
' that mark to decide whether printing asks the user about them. The print button runs BTNPRINTED
' and then BTNPRINTEDRECIVED, each querying ViewAllInvoice_InvoiceDetails by TxtID and OfferItem
' with SqlTextLiteral quoting the code. GetBarcodeUnitItems resolves the text in CmbItemNo to an
' item and fills the unit, warehouse and batch combos in dependent order.
Imports BasicData.Clsmain
Imports Accounting.ClsMainAcc
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Classes.clsfoodpanda
Imports Classes.clszmam
Imports Classes.clsjahez
Imports Classes.clstalabat
Partial Public Class FrmInvoiceJobOrder
    Inherits Form

    ''' <summary>
    ''' ItemID is the parent item whose components are loaded, and Qty scales each component
    ''' quantity. WarID is stamped on every component row. BatchNo is stored in ItemSpID and later
    ''' used to match rows. NewR "0" inserts new rows, and any other value updates the matching rows
    ''' in the grid.
    ''' </summary>
    Public Sub loadDispalyItemJoin(ByVal ItemID As String, ByVal Qty As String, ByVal WarID As String, ByVal NewR As String, ByVal BatchNo As String)
        Dim Sqlconn As New SqlConnection()
        Dim Reader As SqlDataReader = Nothing
        Try
            Dim MName As String = ""


            ' The chosen column name is concatenated into the SQL text rather than passed as a
            ' parameter, so it must stay one of these fixed names.
            If currentLanguage = "ar-Sa" Then
                MName = "ItemName"

            ElseIf currentLanguage = "en-Us" Then
                MName = "ItemNameEng"

            End If

            ' A zero parent quantity is treated as one, so components keep their per-unit
            ' quantity. For example, Qty "0" with a component Quantity of 2 gives QuantityJ 2
            ' instead of 0.
            If Qty = "0" Then


                Qty = "1"


            End If

            ' The same price value is written as PriceJ on every component row returned below.
            Dim Price As String = Clsmain.GetPrice(0)



            Sqlconn.ConnectionString = SqlConstring
            Sqlconn.Open()

            Dim Cmd As SqlCommand
            Cmd = New SqlCommand()
            Cmd.Connection = Sqlconn

            Cmd.CommandText = "SELECT ItemID  As ItemIDJ,UnitID as UnitIDJ," + MName + " as ItemName,"

            ' QuantityJ is the component's per-parent Quantity times the parent quantity, cast in
            ' SQL. For example, 0.5 per parent with Qty "3" gives 1.5. Non-numeric Qty text fails
            ' the cast, and the Catch below leaves the grid unchanged.
            Cmd.CommandText += "@WarID as WareHouseIDJ,(Quantity*CAST(@Qty AS float)) as QuantityJ,Quantity, Qty as QuantityFullJ,JoinItem ,"
            ' Only components of ItemID in the current branch are returned, and the subquery drops
            ' them when the parent item has TypeItems 5.
            Cmd.CommandText += "@Price as PriceJ,UnitPriceAverage as CostPriceJ,HidePriceJoin,HidePriceMain,AmountVan,BatchNo   FROM View_ItemsJoin  where BranchID= @BranchID And JoinItem=@ItemID and JoinItem in (Select ItemID from items where TypeItems<>5) "
            Cmd.Parameters.AddWithValue("@WarID", WarID)
            Cmd.Parameters.AddWithValue("@Qty", Qty)
            Cmd.Parameters.AddWithValue("@Price", Price)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Cmd.Parameters.AddWithValue("@ItemID", ItemID)
            Reader = Cmd.ExecuteReader()

            While Reader.Read

                If NewR = "0" Then
                    Dim NewRowD As DataRow
                    NewRowD = TbD.NewRow
                    NewRowD.Item("ItemID") = Reader("ItemIDJ").ToString
                    ' A batch is shown after the name, for example "Name # B12", while the plain
                    ' batch is kept separately in BatchNo.
                    If Reader("BatchNo").ToString = "" Then
                        NewRowD.Item("CmbItemNameD") = Reader("ItemName").ToString
                    Else
                        NewRowD.Item("CmbItemNameD") = Reader("ItemName").ToString & " # " & Reader("BatchNo").ToString
                    End If

                    NewRowD.Item("UnitID") = Reader("UnitIDJ").ToString
                    NewRowD.Item("WarehouseID") = Reader("WareHouseIDJ").ToString
                    NewRowD.Item("Quantity") = Reader("QuantityJ").ToString
                    NewRowD.Item("QuantityBouns") = 0
                    ' Components flagged HidePriceJoin get a zero price. Text that CBool cannot
                    ' convert raises an exception, which ends the loop through the Catch.
                    If Not CBool(Reader("HidePriceJoin").ToString) Then
                        NewRowD.Item("Price") = Math.Round(Val(Reader("PriceJ").ToString), 3)
                    Else
                        NewRowD.Item("Price") = 0
                    End If

                    ' Totals are rounded to three places. For example, Quantity 1.5 and Price 4
                    ' give TotalDetails 6. With AmountVan 15, TaxDetails is 6 × 15 × 0.01 = 0.9
                    ' and NetDetails is 6.9. Discount starts at zero here, so it does not enter
                    ' the tax.
                    NewRowD.Item("TotalDetails") = Math.Round(Val(NewRowD.Item("Quantity")) * Val(NewRowD.Item("Price")), 3)
                    NewRowD.Item("DiscountDetails") = 0
                    NewRowD.Item("TaxDetails") = Math.Round(Val(NewRowD.Item("TotalDetails") * Val(Reader("AmountVan").ToString) * 0.01), 3)
                    NewRowD.Item("TaxPerItem") = Math.Round(Val(Reader("AmountVan").ToString), 3)
                    NewRowD.Item("NetDetails") = Math.Round(Val(NewRowD.Item("TotalDetails")) + Val(NewRowD.Item("TaxDetails")), 3)
                    NewRowD.Item("QuantityFull") = Val(Reader("QuantityFullJ").ToString)
                    NewRowD.Item("CostPrice") = 0
                    NewRowD.Item("OtherPrice") = 0
                    NewRowD.Item("OfferItem") = 0
                    ' ProductItem holds the parent id, which marks the row as a component for
                    ' IsValisJoin and IsValisProPrint.
                    NewRowD.Item("ProductItem") = Reader("JoinItem").ToString
                    NewRowD.Item("SerialNo") = ""
                    NewRowD.Item("NotesItem") = ""
                    NewRowD.Item("EmployeeID") = EmpID
                    NewRowD.Item("BatchNo") = Reader("BatchNo").ToString
                    NewRowD.Item("SpeciaQty") = Val(Reader("Quantity").ToString)
                    ' Keeping the caller's BatchNo in ItemSpID lets the update branch tell apart
                    ' component sets of the same parent added with different BatchNo values.
                    NewRowD.Item("ItemSpID") = BatchNo

                    TbD.Rows.Add(NewRowD)
                    ' The grid is rebound after each added row, so it reflects TbD as rows
                    ' accumulate.
                    DGVINVOICE.DataSource = TbD
                Else
                    ' Locates the existing component row by item, unit, warehouse, batch, ItemSpID
                    ' and parent. The string result is converted to Integer implicitly, so when
                    ' nothing matches, the empty result raises an exception and the update stops
                    ' in the Catch.
                    Dim Rowindex As Integer = IsValisJoin(Reader("ItemIDJ").ToString, Reader("UnitIDJ").ToString, Reader("WareHouseIDJ").ToString, Reader("BatchNo").ToString, BatchNo, ItemID)

                    ' The quantity is replaced with the newly scaled value rather than added to,
                    ' and the row's current price is kept. The tax is then recomputed on total
                    ' minus discount. For example, Quantity 2, Price 5, discount 1 and AmountVan
                    ' 15 give total 10, tax 1.35 and net 10.35.
                    DGVINVOICE.Rows(Rowindex).Cells("Quantity").Value = Val(Reader("QuantityJ").ToString)
                    DGVINVOICE.Rows(Rowindex).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(Rowindex).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(Rowindex).Cells("Price").Value), 3)
                    DGVINVOICE.Rows(Rowindex).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(Rowindex).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(Rowindex).Cells("DiscountDetails").Value)) * Val(Reader("AmountVan").ToString) * 0.01, 3)
                    DGVINVOICE.Rows(Rowindex).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(Rowindex).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(Rowindex).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(Rowindex).Cells("TaxDetails").Value), 3)
                End If


            End While


        Catch ex As Exception


        Finally
            ' Runs on both success and failure, so the reader and connection are released even
            ' when the query or a row update throws.
            If Reader IsNot Nothing Then Reader.Close()
            Sqlconn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Returns the row index, as text, of the first component row matching all six values. The
    ''' parameters map as follows: i is ItemID, i1 is UnitID, i2 is WareHouseID, i3 is BatchNo, i4
    ''' is ItemSpID and i5 is ProductItem. It returns "" when no row matches or a cell comparison
    ''' throws.
    ''' </summary>
    Public Function IsValisJoin(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String, ByVal i4 As String, ByVal i5 As String) As String
        Dim Result As String

        Try
            Result = ""

            For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows

                ' Rows whose ProductItem is "0" are ordinary invoice lines and are never matched.
                If Row.Cells("ProductItem").Value <> "0" Then

                    If Row.Cells("ItemID").Value = i And Row.Cells("UnitID").Value = i1 And Row.Cells("WareHouseID").Value = i2 And Row.Cells("ProductItem").Value = i5 And Row.Cells("BatchNo").Value = i3 And Row.Cells("ItemSpID").Value = i4 Then

                        Result = Row.Cells("ItemID").RowIndex.ToString
                        Exit For

                    End If
                End If


            Next

        Catch ex As Exception
        End Try
        Return Result

    End Function
    ''' <summary>
    ''' Returns "1" as soon as any grid row is a component row, and "" otherwise, including for an
    ''' empty grid.
    ''' </summary>
    Public Function IsValisProPrint() As String
        Dim Result As String

        Try
            Result = ""

            For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows


                If Row.Cells("ProductItem").Value <> "0" Then

                    Result = "1"
                    Exit For

                End If

            Next

        Catch ex As Exception
        End Try
        Return Result

    End Function
    ''' <summary>
    ''' Puts the current cell in the first column of the last row, and only when the grid has rows.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If Me.DGVINVOICE.Rows.Count > 0 Then
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE(0, Me.DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as MoveRow, but for the received-items grid DGVINVOICER.
    ''' </summary>
    Private Sub MoveRow1(ByVal i As Integer)
        Try
            If Me.DGVINVOICER.Rows.Count > 0 Then
                Me.DGVINVOICER.CurrentCell = Me.DGVINVOICER(0, Me.DGVINVOICER.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Renumbers column S from 1 over every non-new row on each add, so numbering stays contiguous
    ''' wherever a row is inserted.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
                If Row.IsNewRow = False Then
                    Row.Cells("S").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the booking report form under the same MDI parent. The parent is read before Me.Close,
    ''' which disposes this form.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim frm As New FrmReportOfBookingCustomer
        frm.GetTypeAddjR(1)
        frm.MdiParent = Me.MdiParent
        Me.Close()
        frm.Show()

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub

    ''' <summary>
    ''' The main invoice prints first, then the received-items report, which shows only rows with
    ''' OfferItem '1'.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
        BTNPRINTEDRECIVED()
    End Sub
    Public Function BTNPRINTED()
        ' The copy number and button state are saved so the Catch can restore them if printing
        ' fails.
        Dim OldCopyNo As String = LblCopyNo.Text
        Dim OldPrintEnabled As Boolean = BtnPrint.Enabled
        Try
            Dim PrintSelect As String = ""

            Dim PrintQu As String = ""

            Dim MainFormS As New Reports.DSReport


            ' The copy number is incremented before the report is built, so the report and the
            ' stored count use the new value.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1

            BtnPrint.Enabled = False
            ' When component rows exist, the user chooses whether to print them. Yes keeps all
            ' non-offer rows, and No also drops rows whose ProductItem is not '0'. OfferItem '0'
            ' keeps received items out of this report.
            If IsValisProPrint() = "1" Then
                PrintSelect = MessageBox.Show(Clsmain.GetMsg("ItemJoinPrint"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' The DialogResult was stored as text and is compared with vbYes through implicit
                ' conversion.
                If PrintSelect = vbYes Then
                    PrintQu = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & SqlTextLiteral(TxtID.Text) & " and OfferItem='0' Order By ID"
                Else
                    PrintQu = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & SqlTextLiteral(TxtID.Text) & " and ProductItem='0' and OfferItem='0' Order By ID"
                End If
            Else

                PrintQu = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & SqlTextLiteral(TxtID.Text) & " and OfferItem='0' Order By ID"

            End If

            Dim strReport As String = ""
            ' The report file is taken from the application folder according to the interface
            ' language.
            If currentLanguage = "ar-Sa" Then
                strReport = Application.StartupPath & "\BookingInvoice.rpt"
            ElseIf currentLanguage = "en-Us" Then
                strReport = Application.StartupPath & "\BookingInvoiceEng.rpt"
            End If

            Dim MainForm As New Reports.ClsReport
            MainForm.SetvaluesForReport(PrintQu, MainFormS, strReport, "ViewAllInvoice_InvoiceDetails")

            Dim Main As New Reports.FrmMainReport

            Main.CopyNo = Val(LblCopyNo.Text)
            If currentLanguage = "ar-Sa" Then
                Main.GetValue(2, Clsmain.tafketArb(Clsmain.GetDis(TxtRemain.Text), CurrName, PartCurr))
            ElseIf currentLanguage = "en-Us" Then
                Main.GetValue(2, Clsmain.tafketEng(Clsmain.GetDis(TxtRemain.Text), CurrName, PartCurr))
            End If
            Main.Show()
            ' Runs after the report form is shown, so it is skipped if anything earlier throws.
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "30")

            ' Without permission 787, the button is disabled once the copy count is above zero.
            ' Since the count was just incremented from zero or more, such users can print only
            ' once.
            BtnPrint.Enabled = True
            If Not ClsPer.HasPermission(PermissionString, 787) Then
                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False
                End If
            End If

        Catch ex As Exception
            LblCopyNo.Text = OldCopyNo
            BtnPrint.Enabled = OldPrintEnabled
            MessageBox.Show(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Prints only when the received grid has rows. The query selects OfferItem '1' rows with no
    ''' ordering, and any failure is ignored without a message.
    ''' </summary>
    Public Function BTNPRINTEDRECIVED()
        Try
            If DGVINVOICER.Rows.Count > 0 Then

                Dim PrintQu As String = ""

                Dim MainFormS As New Reports.DSReport


                PrintQu = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & SqlTextLiteral(TxtID.Text) & " and OfferItem='1'"


                Dim strReport As String = ""
                If currentLanguage = "ar-Sa" Then
                    strReport = Application.StartupPath & "\BookingInvoiceReceive.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    strReport = Application.StartupPath & "\BookingInvoiceReceiveEng.rpt"
                End If

                Dim MainForm As New Reports.ClsReport
                MainForm.SetvaluesForReport(PrintQu, MainFormS, strReport, "ViewAllInvoice_InvoiceDetails")

                Dim Main As New Reports.FrmMainReport

                If currentLanguage = "ar-Sa" Then
                    Main.GetValue(2, "")
                ElseIf currentLanguage = "en-Us" Then
                    Main.GetValue(2, "")
                End If
                Main.Show()

            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Builds a Unicode SQL string literal by doubling single quotes, so O'Neil becomes N'O''Neil'.
    ''' Nothing is treated as an empty string.
    ''' </summary>
    Private Function SqlTextLiteral(ByVal value As String) As String
        If value Is Nothing Then value = ""
        Return "N'" & value.Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Switches the keyboard layout to match the interface language while customer names are typed.
    ''' </summary>
    Private Sub CmbNameCustomers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")

        ElseIf currentLanguage = "en-Us" Then

            SetKeyboardLanguage("en")

        End If
    End Sub

    ''' <summary>
    ''' Enter is suppressed in these four controls so it produces no key press there.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbNameCustomers.KeyDown, CmbTypeInvoice.KeyDown, CmbFund.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True

        End If
    End Sub

    ''' <summary>
    ''' Allows digits, Enter (13), Backspace (8) and character 0, and blocks every other key.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMobile.KeyPress, TxtInvoiceNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Asc(e.KeyChar) <> 0 AndAlso Not IsNumeric(e.KeyChar) Then

            e.Handled = True

        End If

    End Sub

    ''' <summary>
    ''' Ty "0" looks up CmbItemNo's text as a unit barcode, and any other value looks it up as a
    ''' batch number. On a match, CmbItemNo is overwritten with the ItemID and the dependent combos
    ''' are filled. It returns True only when a row was read.
    ''' </summary>
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Dim result As Boolean
        Dim Sqlconn As New SqlConnection
        Dim Reader As SqlDataReader = Nothing
        Try
            result = False

            Sqlconn.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = Sqlconn
            Sqlconn.Open()
            If Ty = "0" Then
                Cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"

            Else
                Cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            Cmd.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)

            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                CmbItemNo.Text = Reader("ItemID").ToString
                If currentLanguage = "ar-Sa" Then

                    CmbItemName.Text = Reader("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = Reader("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                End If


                ' The per-item tax shown is AmountVan times ProTax.
                TxtTaxPerItem.Text = Val(Reader("AmountVan").ToString) * Val(ProTax)

                ' Must follow the unit combo fill above, or there is no matching value to select.
                CmbUnitName.SelectedValue = CInt(Val(Reader("UnitID").ToString))

                ' The warehouse is selectable when no salesman is chosen or GetSalesmanHisGoods
                ' returns 0 for the salesman. Otherwise the combo is locked, shows the
                ' SalesmanWareN message and uses value 0.
                If (CmbNameSalesman.SelectedValue = "0") Or (CmbNameSalesman.SelectedValue <> "0" And (Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0)) Then

                    If currentLanguage = "ar-Sa" Then

                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                    End If
                    CmbWarehoseName.Enabled = True

                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList

                    ' A non-"0" WarehousePosID locks the combo to that warehouse.
                    If WarehousePosID <> "0" Then

                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If

                Else

                    CmbWarehoseName.Enabled = False


                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                    CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                    CmbWarehoseName.SelectedValue = 0
                End If

                ' Batches are loaded for the warehouse selected above, so this must come after the
                ' warehouse choice, before the reader's batch is preselected.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = Reader("BatchNo").ToString

                result = True

            End If
            Reader.Close()
            Sqlconn.Close()

        Catch ex As Exception

        Finally
            ' Repeats the close so the reader and connection are also released when the lookup
            ' throws before the explicit close.
            If Reader IsNot Nothing Then Reader.Close()
            Sqlconn.Close()
        End Try
        Return result

    End Function

    ''' <summary>
    ''' Item code fields always use the English layout, whatever the interface language.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus, CmbItemNoMr.GotFocus
        Try

            SetKeyboardLanguage("en")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter moves to TxtNetItems when it is editable, and to BtnAddItem otherwise. On Error Resume
    ''' Next ignores focus errors.
    ''' </summary>
    Private Sub TxtTaxPerItem_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtTaxPerItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtNetItems.ReadOnly = False Then

                    TxtNetItems.Focus()
                Else
                    BtnAddItem.Focus()
                End If
        End Select
    End Sub

End Class
