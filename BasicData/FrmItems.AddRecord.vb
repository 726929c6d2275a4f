' Prepares the items form for a new or copied record, switches it between browse and edit modes,
' and shows the current item's stock movement totals. Entry starts at BTNADDRECORD or
' BTNADDRECORDCOPY, and both set X to False. BTNSAVEANDUPDATERECORD later reads X, so a new record
' goes to SAVERECORD while a True flag sends it to UPDATERECORD. BTNADDRECORD clears fields and
' switches to edit mode before it assigns the item number and defaults, so the new values are not
' wiped. ShowItemsMovement reads TxtItemNo and BranchID and fills the movement labels, then totals
' them.
Imports System.Data.SqlClient

Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One aggregate query returns every movement figure for this item and branch, ignoring rows
    ''' with WarehouseID 0. The results are split into seven outgoing labels and seven incoming
    ''' labels, and each group is then summed into its total.
    ''' </summary>
    Sub ShowItemsMovement()
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If

            ' Each column sums rows of one FrmValue code, and most add the bonus quantity before
            ' scaling by QuantityFull. For example, a FrmValue 9 row with Quantity 4,
            ' QuantityBouns 1 and QuantityFull 12 adds (4+1)*12 = 60 to Q9. Code 7 is split by
            ' sign: Quantity 5 and bonus 2 give QA7 = (5-2)*10 = 30 with QuantityFull 10, and QS7
            ' gets 0. Codes 30 and 31 leave out the bonus and count only rows with OfferItem '1'.
            cmd.CommandText = "SELECT Sum(CASE WHEN FrmValue = 26 And ProductItem='0' THEN (Quantity+QuantityBouns)*(QuantityFull) ELSE 0 End) AS QA26,Sum(CASE WHEN FrmValue = 28 And ProductItem='0' THEN (Quantity+QuantityBouns)*(QuantityFull) ELSE 0 End) AS QA28," _
            & "Sum(CASE WHEN FrmValue = 26 And ProductItem<>'0' THEN (Quantity+QuantityBouns)*(QuantityFull) ELSE 0 End) AS QS26,Sum(CASE WHEN FrmValue = 28 And ProductItem<>'0' THEN (Quantity+QuantityBouns)*(QuantityFull) ELSE 0 End) AS QS28," _
            & "Sum(CASE WHEN FrmValue = 25 And ProductItem<>'0' THEN (Quantity+QuantityBouns)*(QuantityFull) ELSE 0 End) AS QA25,Sum(CASE WHEN FrmValue = 25 And ProductItem='0' THEN (Quantity+QuantityBouns)*(QuantityFull) ELSE 0 End) AS QS25," _
            & "Sum(CASE WHEN FrmValue = 30 And OfferItem='1' THEN (Quantity*QuantityFull) ELSE 0 End) AS Q30,Sum(CASE WHEN FrmValue = 31 And OfferItem='1' THEN (Quantity*QuantityFull) ELSE 0 End) AS Q31," _
            & "Sum(CASE WHEN FrmValue = 7 And (QuantityBouns-Quantity)>=0 THEN (QuantityBouns-Quantity)*(QuantityFull) ELSE 0 End) AS QS7,Sum(CASE WHEN FrmValue = 7 And (Quantity-QuantityBouns)>=0 THEN (Quantity-QuantityBouns)*(QuantityFull) ELSE 0 End) AS QA7," _
            & "Sum(CASE WHEN FrmValue = 1 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q1,Sum(CASE WHEN FrmValue = 2 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q2," _
            & "Sum(CASE WHEN FrmValue = 3 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q3,Sum(CASE WHEN FrmValue = 4 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q4," _
            & "Sum(CASE WHEN FrmValue = 5 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q5,Sum(CASE WHEN FrmValue =6 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q6," _
            & "Sum(CASE WHEN FrmValue = 9 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q9,Sum(CASE WHEN FrmValue = 10 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q10," _
            & "Sum(CASE WHEN FrmValue = 12 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q12,Sum(CASE WHEN FrmValue = 13 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q13," _
            & "Sum(CASE WHEN FrmValue = 23 And ProductItem<>'0' THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q23,Sum(CASE WHEN FrmValue = 24 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q24  FROM ViewAllInvoice_InvoiceDetails where BranchID=@BranchID and ItemID=@ItemID and WarehouseID<>0 and FrmValue in (1,2,3,4,5,6,7,9,10,12,13,23,24,25,26,28,30,31)"
            ' The item number is passed as the textbox string and is never parsed, so the SQL side
            ' does the matching.
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            Dim DRR As SqlDataReader = cmd.ExecuteReader
            ' An aggregate query with no GROUP BY returns one row even when nothing matches, so
            ' this branch is the usual one. Val turns NULL sums into 0.
            If DRR.Read = True Then
                ' Outgoing figures: manual subtraction is Q2 plus the positive side of code 7
                ' (QA7), and salesman out is Q4 plus the offer rows of Q31.
                LblEditSubQty.Text = Math.Round(Val(DRR.Item("Q2").ToString) + Val(DRR.Item("QA7").ToString), 3)
                LblOutSalesmanQty.Text = Math.Round(Val(DRR.Item("Q4").ToString) + Val(DRR.Item("Q31").ToString), 3)
                LblTransferQty.Text = Math.Round(Val(DRR.Item("Q5").ToString), 3)
                LblSalesQty.Text = Math.Round(Val(DRR.Item("Q9").ToString), 3)
                LblRPurchaseQty.Text = Math.Round(Val(DRR.Item("Q13").ToString), 3)
                LblProdctionQty.Text = Math.Round(Val(DRR.Item("Q23").ToString), 3)
                ' The complex-out label combines QA25, which counts rows with ProductItem other
                ' than '0', with QA26 and QA28, which count rows with ProductItem '0'.
                LblComplexQty.Text = Math.Round(Val(DRR.Item("QA25").ToString) + Val(DRR.Item("QA26").ToString) + Val(DRR.Item("QA28").ToString), 3)

                ' Incoming figures mirror the outgoing ones. Manual addition is Q1 plus QS7, and
                ' salesman in is Q3 plus Q30.
                LblEditAddQty.Text = Math.Round(Val(DRR.Item("Q1").ToString) + Val(DRR.Item("QS7").ToString), 3)
                LblIncSalesmanQty.Text = Math.Round(Val(DRR.Item("Q3").ToString) + Val(DRR.Item("Q30").ToString), 3)
                LblReceiveQty.Text = Math.Round(Val(DRR.Item("Q6").ToString), 3)
                LblRSalesQty.Text = Math.Round(Val(DRR.Item("Q10").ToString), 3)
                LblPurchesQty.Text = Math.Round(Val(DRR.Item("Q12").ToString), 3)
                LblRecProdctionQty.Text = Math.Round(Val(DRR.Item("Q24").ToString), 3)
                LblReComplexQty.Text = Math.Round(Val(DRR.Item("QS25").ToString) + Val(DRR.Item("QS26").ToString) + Val(DRR.Item("QS28").ToString), 3)
            Else
                ' Zeroes every label so nothing from a previously shown item remains.
                LblEditSubQty.Text = 0
                LblOutSalesmanQty.Text = 0
                LblTransferQty.Text = 0
                LblSalesQty.Text = 0
                LblRPurchaseQty.Text = 0
                LblProdctionQty.Text = 0
                LblComplexQty.Text = 0

                LblEditAddQty.Text = 0
                LblIncSalesmanQty.Text = 0
                LblReceiveQty.Text = 0
                LblRSalesQty.Text = 0
                LblPurchesQty.Text = 0
                LblRecProdctionQty.Text = 0
                LblReComplexQty.Text = 0
            End If
            ' Releases the reader first, then the command and connection. These lines run only
            ' when every step above succeeded.
            DRR.Close()
            cmd.Dispose()
            con.Close()
        Catch ex As Exception

        End Try
        ' Runs even when the query threw, because the empty Catch swallows the error. In that case
        ' the totals come from whatever the labels already held. Values are re-read from label
        ' text with Val. For example, sales 60 plus transfer 10 with the rest 0 gives 70.
        LblOutQty.Text = Math.Round(Val(LblSalesQty.Text) + Val(LblRPurchaseQty.Text) + Val(LblTransferQty.Text) + Val(LblEditSubQty.Text) + Val(LblOutSalesmanQty.Text) + Val(LblProdctionQty.Text) + Val(LblComplexQty.Text), 3)
        ' Sums the seven incoming labels, matching the outgoing total above.
        LblIncomQty.Text = Math.Round(Val(LblPurchesQty.Text) + Val(LblRSalesQty.Text) + Val(LblReceiveQty.Text) + Val(LblEditAddQty.Text) + Val(LblIncSalesmanQty.Text) + Val(LblRecProdctionQty.Text) + Val(LblReComplexQty.Text), 3)
    End Sub

    ''' <summary>
    ''' Loads lookup lists from MainData, filtering each by its MFrmValue type code.
    ''' </summary>
    Sub FillCom()
        ' The unit combos get Arabic names for "ar-Sa" and English names for "en-Us". Any other
        ' language value leaves them unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", CmbUnitName)
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", CmbUnitItems)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", CmbUnitName)
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", CmbUnitItems)
        End If

        Dim SQL As String = ""
        Dim xTable As DataSet = New DataSet
        ' Lists only type-2 groups whose MDCode is not another group's PerNo, so groups that have
        ' child groups are left out.
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2 and MDCode Not In (Select PerNo from MainData where MFrmValue=2)"
        Clsmain.filldataset(CmbGruopName, xTable, SQL, "2")
        ' Resets the selection after binding, so no group starts out chosen.
        CmbGruopName.SelectedValue = 0

        ' Companies are filtered the same way, keeping only type-6 entries with no children.
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6 and MDCode Not In (Select PerNo from MainData where MFrmValue=6)"
        Clsmain.filldataset(CmbCompany, xTable, SQL, "2")
        CmbCompany.SelectedValue = 0

        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbGruopNameS, xTable, SQL, "2")
        CmbGruopNameS.SelectedValue = 0

        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=18"
        ' One colour query fills two controls. xTable is reused across all these calls.
        Clsmain.filldataset(CmbColor, xTable, SQL, "2")
        Clsmain.filldataset(ColorName, xTable, SQL, "2")
        CmbColor.SelectedValue = 0

        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=19"
        Clsmain.filldataset(CmbSize, xTable, SQL, "2")
        Clsmain.filldataset(SizeName, xTable, SQL, "2")
        CmbSize.SelectedValue = 0

        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModeName, xTable, SQL, "2")
        CmbModeName.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Clears top-level TextBoxes and ComboBoxes, plus TextBoxes that sit directly on a TabPage one
    ''' level below a top-level control. Controls nested deeper are not reached.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim i As Object
        For Each i In Me.Controls
            If TypeOf i Is TextBox Or TypeOf i Is ComboBox Then
                i.Text = ""
            End If

            Dim Ctrl As Control
            For Each Ctrl In i.Controls
                If TypeOf Ctrl Is TabPage Then
                    Dim InnerCtrl As Control
                    For Each InnerCtrl In Ctrl.Controls
                        If TypeOf InnerCtrl Is TextBox Then
                            InnerCtrl.Text = ""
                        End If
                    Next
                End If
            Next
        Next
        ' The expiry date picker is not a TextBox, so it is cleared here separately.
        DtExpireData.Text = ""
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub

    ''' <summary>
    ''' A positive TaxPer selects the second tax option and copies the rate. For example, "15" gives
    ''' index 1 and an amount of 15. Otherwise the first option is selected. The expiry day count
    ''' defaults from ExDayNo.
    ''' </summary>
    Sub TaxItems()
        If Val(TaxPer) > 0 Then
            CmbTax.SelectedIndex = 1
            TxtTaxAmount.Text = Val(TaxPer)
        Else
            CmbTax.SelectedIndex = 0
        End If

        DUDayNo.Text = Val(ExDayNo)
    End Sub

    ''' <summary>
    ''' Resets the form for a fresh item. X = False routes the next save to SAVERECORD.
    ''' </summary>
    Sub BTNADDRECORD()
        OpenFileDialog1.FileName = ""
        X = False
        CLEARDATA()
        ClearText()
        Tb1.Clear()
        BtnEnableFalse()
        TxtItemNo.ReadOnly = False
        PBImageItem.Image = Nothing
        ' With group numbering off, the number is the next one from Items only if ItemAuto is on.
        ' Otherwise SerialGroupItems supplies it.
        If ItemGroupAuto = False Then
            If ItemAuto = True Then
                ' CAST to Int makes the maximum numeric, so "10" beats "9". A result of "1",
                ' meaning the maximum was 0, is blanked for the user to type.
                TxtItemNo.Text = Clsmain.MaxAccount("Select max(CAST(ItemID AS  Int)) as D from Items") + 1
                If TxtItemNo.Text = "0" Or TxtItemNo.Text = "1" Then
                    TxtItemNo.Text = ""
                End If
            End If
        Else
            SerialGroupItems()
        End If

        ' Barcode and all four grids are rebuilt for the new item after the fields are cleared.
        ShowBarCode()
        FillGridUnit()
        FillGridWaBranch()
        FillGridJoin()
        FillGridAlter()
        TabControl1.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        BtnTreeAcc.Enabled = True
        CmbNotes.SelectedIndex = 1

        ChFav.Checked = False

        ' Tax defaults are applied last so earlier clearing does not erase them.
        TaxItems()
        TxtItemNo.Focus()
    End Sub

    ''' <summary>
    ''' Unlike BTNADDRECORD, this clears no fields or grids, so the shown item becomes a template.
    ''' It always auto-numbers, ignoring ItemAuto and group numbering, and zeroes the grid
    ''' quantities.
    ''' </summary>
    Sub BTNADDRECORDCOPY()
        OpenFileDialog1.FileName = ""
        X = False
        BtnEnableFalse()
        TxtItemNo.ReadOnly = False
        PBImageItem.Image = Nothing
        TxtItemNo.Focus()
        TxtItemNo.Text = Clsmain.MaxAccount("Select max(CAST(ItemID AS  Int)) as D from Items") + 1
        If TxtItemNo.Text = "0" Or TxtItemNo.Text = "1" Then
            TxtItemNo.Text = ""
        End If
        ShowBarCode()

        ZeroQtyAddItems()

        TabControl1.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        CmbNotes.SelectedIndex = 1
        TxtItemNo.Focus()
        BtnTreeAcc.Enabled = True
        TaxItems()
    End Sub

    Sub ZeroQtyAddItems()
        ' Skips the grid's placeholder new row, whose cells hold no committed data.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Not row.IsNewRow Then
                row.Cells("QuantityInW").Value = 0
                row.Cells("QuantityAvW").Value = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Recurses depth-first, so TextBoxes and ComboBoxes at any nesting depth are disabled. Other
    ''' control types keep their state.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' The exact inverse of EnableFalseTextBox, enabling the same control types at every depth.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Browse mode: record buttons are enabled, Save and Undo are disabled, and inputs are locked.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnVatItems.Enabled = True
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnDeleteAll.Enabled = True
        BtnPrint.Enabled = True
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        BtnFind.Enabled = True
        BtnTreeAcc.Enabled = False
        BtnLoadImage.Enabled = False
        BtnDeleteImage.Enabled = False
        BtnPrintBar.Enabled = True
        BtnStandBarcode.Enabled = True
        BtnPrintMBar.Enabled = True
        ITE = ""
        RQ = ""
        RU = ""
        ' Runs after the buttons are set, so any enable state it assigns takes precedence.
        SetThisFormPermissions()
        LblPerTax.Visible = False
        TxtUPriceAfter.Visible = False
        CmbCurrency.Enabled = False

        DtExpireData.Enabled = False
        Panel5.Enabled = False

        ClearText()
    End Sub

    ''' <summary>
    ''' Edit mode, the inverse of BTNENABLEDTRUE. Save and Undo are on, navigation is off, and
    ''' inputs are unlocked.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnVatItems.Enabled = False
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnDeleteAll.Enabled = False
        BtnPrint.Enabled = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        BtnFind.Enabled = False
        BtnLoadImage.Enabled = True
        BtnDeleteImage.Enabled = True
        BtnPrintBar.Enabled = False
        BtnStandBarcode.Enabled = False
        BtnPrintMBar.Enabled = False
        LblPerTax.Visible = False
        TxtUPriceAfter.Visible = False
        CmbCurrency.Enabled = False

        ' This enable is overridden below by the ActiveExDate setting.
        DtExpireData.Enabled = True
        Panel5.Enabled = True

        ' Settings are compared as the exact string "True". Batch fields unlock only when it
        ' matches.
        If ActiveBatchNo = "True" Then
            TxtNotesNo.Enabled = True
            CmbSize.Enabled = True
            CmbColor.Enabled = True
        Else
            TxtNotesNo.Enabled = False
            CmbSize.Enabled = False
            CmbColor.Enabled = False
        End If

        If ActiveExDate = "True" Then
            DtExpireData.Enabled = True
            DUDayNo.Enabled = True
        Else
            DtExpireData.Enabled = False
            DUDayNo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Nothing is written unless Validations passes. X then picks insert or update.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        End If
    End Sub

End Class
