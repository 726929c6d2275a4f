' Sets up a form that moves stock from one branch or warehouse to another. On Load it fills the
' lookup combos in the current language, reads system settings and the local currency into shared
' fields, and formats the grid. On Shown it reads the user's permission strings and then picks one
' of three paths: show the document named in DocNoR, start a new document filled from the invoice
' in PurchNo, or move to the last record. GetTypeAddj and GetOrderID set DocNoR and PurchNo before
' the form is shown, and Shown clears them afterwards.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports Classes

Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

    Private Sub FrmTransferBranches_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        BGCOLOR()

        LblBrCode.Text = BranchCodeNo

        ' Only "ar-Sa" and "en-Us" are handled. For any other value the unit and branch combos
        ' stay empty and the layout is not mirrored.
        If currentLanguage = "ar-Sa" Then
            Call Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Call Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 0, CmbBranchTo)
            Call Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
        ElseIf currentLanguage = "en-Us" Then
            Call Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Call Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 0, CmbBranchTo)
            Call Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            ' Runs for English only and mirrors the panel contents horizontally.
            flipflop()
        End If

        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)

        Call FillComboBoxes()
        ' Must be set before Shown runs FillPurchase, which maps this index to a price column.
        ' Index 0 means UnitSalesPrice.
        CmbPrice.SelectedIndex = 0
        GetSetting()
        GetCyrrency()
    End Sub

    Sub FillComboBoxes()

        Dim ds As New DataSet
        Dim sql As String
        ' Loads the current branch's MFrmValue=5 entries, leaving out any MDCode that appears as a
        ' PerNo in the same set. BranchID is joined into the text rather than passed as a
        ' parameter.
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"

        Clsmain.filldataset(CmbCostCenter, ds, sql, "2")
        ' Starts the form with no cost center chosen.
        CmbCostCenter.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' Only stores the code for Shown, which then builds a new document from that invoice. Always
    ''' returns Nothing.
    ''' </summary>
    Function GetOrderID(ByVal IDR As String)
        PurchNo = IDR
        Return Nothing
    End Function
    Sub GetCyrrency()
        Dim SQLCn As New SqlConnection
        Dim SQLCm As SqlCommand
        SQLCn.ConnectionString = SqlConstring
        SQLCm = New SqlCommand
        SQLCm.Connection = SQLCn
        SQLCn.Open()
        ' Takes the first currency row with LocalOrForiegn=0. If there is none, CurrName and
        ' PartCurr keep their earlier values.
        SQLCm.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim dr As SqlDataReader
        dr = SQLCm.ExecuteReader
        If dr.Read Then

            If currentLanguage = "ar-Sa" Then


                CurrName = dr("CurrencyName")
                PartCurr = dr("CurrencyPart")
            ElseIf currentLanguage = "en-Us" Then

                CurrName = dr("CurrencyNameEng")
                PartCurr = dr("CurrencyPartEng")
            End If


        End If

        SQLCm.Dispose()
        dr.Close()

        SQLCn.Close()
    End Sub
    Sub GetSetting()
        Dim SQLCn As New SqlConnection
        Dim SQLCm As SqlCommand
        SQLCn.ConnectionString = SqlConstring
        SQLCm = New SqlCommand
        SQLCm.Connection = SQLCn
        SQLCn.Open()
        SQLCm.CommandText = "SELECT * FROM  SettingSystem"
        Dim dr As SqlDataReader
        dr = SQLCm.ExecuteReader
        If dr.Read Then
            ' Val turns empty or non-numeric values into 0. If the table has no row, every setting
            ' keeps its earlier value.
            CalnderID = Val(dr("TypeCalendarNo"))
            TypePr = Val(dr("PriceTransferQty"))
            PostDayNo = Val(dr("DayNoEditInvoice").ToString)
            ChangeUserNo = dr("ChangeUserDoc")
            Price3 = dr("PriceDeci")
            ' The decimal count is the length of PriceDeci minus two. For example "0.000" has
            ' length 5, which gives 3 and the format "N3" below.
            Price3D = Val(Len(Price3)) - 2

        End If

        SQLCm.Dispose()
        dr.Close()

        SQLCn.Close()

        ' Applied even when no settings row was read, using whatever Price3D already held.
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D

    End Sub

    Sub BGCOLOR()

        Try
            Dim converter As New ColorConverter
            ' Reads the colour name from SettingColor row ID 7. A missing or unparsable value is
            ' swallowed, so the form keeps its designer colour.
            Me.BackColor = converter.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", 7))

        Catch ex As Exception

        End Try
    End Sub
    Sub PriceType()
        ' Indices 1 and 2 are the cost and average price columns in FillPurchase. Users without
        ' CostOfPriceIvoices see those amounts masked with "*".
        If CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 1 Then
            If ClsPer.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices) Then

            Else
                TxtPrice.PasswordChar = "*"
                TxtTotal.PasswordChar = "*"
                TxtNetItems.PasswordChar = "*"
            End If
        Else
            TxtPrice.PasswordChar = ""
            TxtTotal.PasswordChar = ""
            TxtNetItems.PasswordChar = ""
        End If
    End Sub
    Sub flipflop()
        For Each c As Control In Me.Controls
            If TypeOf c Is Panel Then
                For Each c2 As Control In c.Controls
                    Dim n2 As Control = c2
                    ' Reflects the left edge inside the parent panel. With a panel 500 wide, a
                    ' child at Left 20 and Width 100 moves to 500-(20+100)=380. Only direct
                    ' children of top-level panels move.
                    n2.Location = New Point(Val(c.Width - (c2.Left + c2.Width)), c2.Top)
                    n2 = Nothing
                Next
            End If
        Next
    End Sub

    Private Sub FrmReturnSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ask2 As String
        ' An enabled Save button means a document is open for editing. The default button is No,
        ' and No cancels the close.
        If BtnSave.Enabled Then
            ask2 = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

            If ask2 = vbYes Then

            Else
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub FrmTransferBranches_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Loaded first because BTNENABLEDTRUE and the document list below depend on
        ' PermissionString.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "5", LisNo, DocNoR, PermissionString)

        ' When a document code was passed in, the code tries to select it in LisNo by its text.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR

            TxtID.Text = LisNo.SelectedValue

            ' If the list did not take the text, or no value was selected, the document is not
            ' among the ones this user may see. The form then shows a message and falls back to
            ' the last record.
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()

            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()

            End If


        ElseIf PurchNo.ToString <> "" Then
            ' Purchase path: position on the last record, open a new record, then load the
            ' purchase lines into it.
            BTNLASTRECORD()
            NEWRECORD()
            Call FillPurchase()
        Else
            BTNLASTRECORD()
        End If

        ' Cleared so that a later show of the form starts without the earlier request.
        DocNoR = ""
        PurchNo = ""
    End Sub
    Sub GetInvoiceShow()
        ' Any failure in these steps is swallowed, so the form may stay partly loaded.
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception

        End Try
    End Sub
    Sub ArchiveFiles()
        ' When FYear is True, every editing button is turned off and the document becomes
        ' read-only.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 159)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 160)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 161)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 162)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 59)
        ' Without this right, LblProfit is masked and no profit is shown.
        If Not ClsPer.HasPermission(PermissionString, 337) Then
            LblProfit.Text = "****"
        End If
        If Not ClsPer.HasPermission(PermissionString, 781) Then
            ' Without this right, a document with LblCopyNo above zero cannot be printed again.
            If Val(LblCopyNo.Text) > 0 Then
                BtnPrint.Enabled = False
            End If
        End If
    End Sub
    Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        ' Shown reads DocNoR to open that document. adjuR is only stored here.
        adjuR = Addj
        DocNoR = DocNo
        Return Nothing
    End Function
    Private Sub FillPurchase()
        Dim ItemNoD As String = ""

        ' Maps the price basis to a UnitsItems column. Index 0 is sales, 1 cost, 2 average, 3
        ' minimum sales and 4 wholesale.
        If CmbPrice.SelectedIndex = 0 Then
            ItemNoD = "UnitSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 1 Then
            ItemNoD = "UnitPriceCost"
        ElseIf CmbPrice.SelectedIndex = 2 Then
            ItemNoD = "UnitPriceAverage"
        ElseIf CmbPrice.SelectedIndex = 3 Then
            ItemNoD = "UnitMinSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 4 Then
            ItemNoD = "UnitWholePrice"
        End If
        ' A per-row subquery reads the chosen unit price, rounded to 3 places, for the same item
        ' and unit in the current branch. CostPrice always comes from the average price.
        Dim CostPriceS As String = "(Select Round(" & ItemNoD & ",3) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"
        Dim OtherPriceS As String = "(Select Round(UnitPriceAverage,3) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"

        Dim ItemName As String = ""
        If currentLanguage = "ar-Sa" Then
            ItemName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemName = "ItemNameEng"
        End If

        ' Bonus quantity, discount, tax and the totals start at 0. When BatchNo is not empty, it
        ' is added to the item name after " # ".
        Ad = New SqlDataAdapter("Select  ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & ItemName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & ItemName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,0 as QuantityBouns,QuantityFull," & CostPriceS & " as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails," & OtherPriceS & " as CostPrice,0 as  OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,0 as TaxPerItem from AllInvoicesDetails where InvoiceCode=@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", If(PurchNo, ""))
        ' The command builder lets the adapter derive insert, update and delete commands from this
        ' single-table select.
        cmd = New SqlCommandBuilder(Ad)

        ' Tb is cleared so that rows from an earlier document do not mix with the new lines.
        Tb.Clear()
        Ad.Fill(Tb)

        For x As Integer = 0 To Tb.Rows.Count - 1
            ' Total is Quantity × Price, rounded to 3 places. For example 4 × 2.5 = 10. Net equals
            ' total because discount and tax were loaded as 0.
            Tb.Rows(x)("TotalDetails") = Math.Round(Val(Tb.Rows(x)("Quantity")) * Val(Tb.Rows(x)("Price")), 3)
            Tb.Rows(x)("NetDetails") = Math.Round(Val(Tb.Rows(x)("TotalDetails")), 3)
        Next

        ' Binding comes first because SUMTotal and FillData work on the filled grid.
        DGVINVOICE.DataSource = Tb

        Call SUMTotal()
        FillData()
    End Sub
    Private Sub LoadDispayInvoices()

        Dim SQLCn As New SqlConnection
        Dim dr As SqlDataReader = Nothing
        Try


            Dim SQLCm As SqlCommand
            SQLCn.ConnectionString = SqlConstring
            SQLCm = New SqlCommand
            SQLCm.Connection = SQLCn
            SQLCn.Open()
            SQLCm.CommandText = "Select * from AllInvoices where InvoiceCode=@InvoiceCode"
            ' TxtID holds the InvoiceCode picked from LisNo, not the displayed InvoiceID.
            SQLCm.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            dr = SQLCm.ExecuteReader
            If dr.Read Then
                TxtInvoiceNo.Text = dr("InvoiceID").ToString
                DTInvoice.Text = dr("DateGr").ToString
                TxtNote.Text = dr("Note").ToString
                TxtTotal.Text = Clsmain.GetDis(Math.Round(Val(dr("NetInv").ToString), 2))
                TxtTime.Text = dr("TimeIN").ToString
                CmbCostCenter.SelectedValue = CInt(Val(dr("CostCenterID").ToString))
                ' The PriceID text is converted implicitly to the integer index.
                CmbPrice.SelectedIndex = dr("PriceID").ToString
                ' TypeReturn decides which column supplies the reference number: 0 gives 0, 1
                ' gives ReturnInvoiceID, 2 gives BookingID and 3 gives OrderPurchase.
                CmbType.SelectedIndex = Val(dr("TypeReturn").ToString)
                If CmbType.SelectedIndex = 0 Then
                    TxtTypeOrderNo.Text = 0
                ElseIf CmbType.SelectedIndex = 1 Then
                    TxtTypeOrderNo.Text = dr("ReturnInvoiceID").ToString
                ElseIf CmbType.SelectedIndex = 2 Then
                    TxtTypeOrderNo.Text = dr("BookingID").ToString
                ElseIf CmbType.SelectedIndex = 3 Then
                    TxtTypeOrderNo.Text = dr("OrderPurchase").ToString
                End If
                ' The target branch is stored in QutationID and the target warehouse in PayType.
                ' ShowWarehouse runs between the two assignments.
                CmbBranchTo.SelectedValue = CInt(Val(dr("QutationID").ToString))

                ShowWarehouse()
                CmbWarehouseTo.SelectedValue = CInt(Val(dr("PayType").ToString))

                LblCopyNo.Text = Val(dr("CopyNo").ToString)

                UserOldNo = dr("UserID").ToString
                PostGaid(dr("UserID").ToString)
                BalanceBranch()
            Else
                ' If no header row matches, the fields are cleared and the warehouse list is still
                ' refreshed.
                CLEARDATA()
                ShowWarehouse()
            End If

            ' The reader and connection are closed before the follow-up steps, which open their
            ' own queries.
            dr.Close()
            SQLCn.Close()
            FillGridAdju()
            SUMTotal()
            WareEnable()
            SetThisFormPermissions()
            GetReturnNo()
            PostDone()
            ' The price basis of a saved document is locked here.
            CmbPrice.Enabled = False
        Catch ex As Exception
            ' The error is shown only when a document number is displayed. Permissions are still
            ' applied and the price combo is still locked.
            If TxtInvoiceNo.Text <> "" Then MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            SetThisFormPermissions()
            CmbPrice.Enabled = False
        Finally
            ' Finally also runs after the normal close above, and a second close of the reader or
            ' connection has no effect.
            If dr IsNot Nothing Then dr.Close()
            SQLCn.Close()
        End Try

    End Sub

End Class
