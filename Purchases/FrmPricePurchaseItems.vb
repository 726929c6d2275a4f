Imports System
Imports system.Data.sqlclient

Public Class FrmPricePurchaseItems

    Dim Clsmain As New Classes.ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Private Sub FrmPricePurchaseItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")

        Call FillComboBoxes()
        CmbTypeInvoice.SelectedIndex = 0
        DUOrder.SelectedIndex = 3
        CmbTypeDoc.SelectedIndex = 0


        If ProID <> "" Then
            If currentLanguage = "ar-Sa" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCName", "ProviderCustomerID", ProID, "FrmValueCust", "1", "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", ProID, "FrmValueCust", "1", "BranchID", BranchID)
            End If
        End If

        If Not ItemsNo = "" Then
            CmbItemNo.Text = ItemsNo
            If currentLanguage = "ar-Sa" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
            End If
        End If

    End Sub

    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17


                Dim FRMS As New BasicData.FrmSearchData
                FRMS.Frm = "4"
                FRMS.ShowDialog()
                CmbItemNo.Text = FRMS.NOR
                CmbItemName.Text = FRMS.NAMER


        End Select

    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17


                Dim FRMS As New BasicData.FrmSearchData
                FRMS.Frm = "4"
                FRMS.ShowDialog()
                CmbItemNo.Text = FRMS.NOR
                CmbItemName.Text = FRMS.NAMER

        End Select
    End Sub

    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17

                Dim FRMS As New BasicData.FrmSearchData
                FRMS.Frm = "10"
                FRMS.ShowDialog()
                If FRMS.NOR <> "0" Then
                    Me.CmbGroups.SelectedValue = CInt(Val(FRMS.NOR))
                End If

        End Select

    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17

                Dim FRMS As New BasicData.FrmSearchData
                FRMS.Frm = "11"
                FRMS.ShowDialog()
                If FRMS.NOR <> "0" Then
                    Me.CmbClass.SelectedValue = CInt(Val(FRMS.NOR))

                End If

        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17

                Dim FRMS As New BasicData.FrmSearchData
                FRMS.Frm = "13"
                FRMS.ShowDialog()
                If FRMS.NOR <> "0" Then
                    Me.CmbCompany.SelectedValue = CInt(Val(FRMS.NOR))

                End If

        End Select
    End Sub

    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17

                Dim FRMS As New BasicData.FrmSearchData
                FRMS.Frm = "21"
                FRMS.ShowDialog()
                If FRMS.NOR <> "0" Then
                    Me.CmbCustomerName.SelectedValue = CInt(Val(FRMS.NOR))

                End If

        End Select
    End Sub
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17

                Dim FRMS As New BasicData.FrmSearchData
                FRMS.Frm = "1"
                FRMS.ShowDialog()
                If FRMS.NOR <> "0" Then
                    Me.CmbCostCenter.SelectedValue = CInt(Val(FRMS.NOR))
                End If
                Me.CmbCostCenter.Focus()

        End Select
    End Sub

    Public Function Account(ByVal AccR As String)
        ProID = AccR
    End Function

    Public Function GetItem(ByVal ItemR As String)
        ItemsNo = ItemR
    End Function

    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim I As Integer
            I = 1
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If row.Cells("PCName").Value = "===========" Then
                        Exit For
                    End If
                    row.Cells("S").Value = I
                    I = I + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Public Sub FillComboBoxes()
        Dim Ds As New DataSet
        Dim Str As String
        Call Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Call Clsmain.filldataset(CmbGroups, Ds, Str, "1")
        CmbGroups.SelectedValue = 0

        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Call Clsmain.filldataset(CmbCustomerName, Ds, Str, "1")
        CmbCustomerName.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Call Clsmain.filldataset(CmbClass, Ds, Str, "1")
        CmbClass.SelectedValue = 0


        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Call Clsmain.filldataset(CmbCostCenter, Ds, Str, "2")
        CmbCostCenter.SelectedValue = 0

        'If   Cost For Employee 
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        'End If   Cost For Employee 

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Call Clsmain.filldataset(CmbCompany, Ds, Str, "1")
        CmbCompany.SelectedValue = 0

    End Sub


    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then Call LoadDispaySearchAddItem()
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            End If
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function

    Public Function GetItems(ByVal ItemR As String)
        ItemsNo = ItemR
    End Function

    Private Sub LoadDispaySearchAddItem()

        Dim FrmPleaseWait As New Classes.FrmPleaseWait
        FrmPleaseWait.Show()
        Application.DoEvents()

        Try


            Dim BalanceType As String = ""
            Dim StrGenerl As String = ""
            Dim StrGenerlOrder As String = ""
            Dim MDCodeGroup1 As String
            Dim MDCodeGroup As String
            Dim CostCenterid As String
            Dim FromDate1 As String = ""
            Dim ToDate1 As String = ""
            Dim StrCostCenter As String
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then FromDate1 = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then ToDate1 = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")

            ' ======================================================================== Start WHERE
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                StrGenerl = StrGenerl & " And DateGr +' '+ TimeIN  BETWEEN @FromDate AND @ToDate"
            End If

            '  STR Group
            '====================================================================

            If CmbGroups.SelectedValue = "0" Then
            Else
                MDCodeGroup = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)

                StrGenerl = StrGenerl & " And MDCodeGroup  in (" & MDCodeGroup & ") "
            End If

            If CmbCompany.SelectedValue = "0" Then
            Else
                MDCodeGroup1 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)

                StrGenerl = StrGenerl & " And MDCodeGroup1  in (" & MDCodeGroup1 & ") "
            End If


            If CmbItemNo.Text.Trim <> "" Then
                StrGenerl = StrGenerl & " And ItemID = @ItemID "
            End If

            If CmbItemName.Text.Trim <> "" Then
                StrGenerl = StrGenerl & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"

            End If

            If CmbCustomerName.SelectedValue = "0" Then
            Else
                StrGenerl = StrGenerl & "  And PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                StrGenerl = StrGenerl & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else
                CostCenterid = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")

                StrCostCenter = " And CostCenterID  in (" & CostCenterid & ") "
                StrGenerl = StrGenerl & StrCostCenter
            End If

            'PayType
            '<------------------------------------------
            If CmbTypeInvoice.SelectedIndex = 1 Then
                StrGenerl = StrGenerl & "  And PayType=0"

            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                StrGenerl = StrGenerl & "  And PayType=1"
            End If
            '------------------------------------------>

            If CmbTypeDoc.SelectedIndex = 0 Then
                StrGenerl = StrGenerl & " and FrmValue=12"
            ElseIf CmbTypeDoc.SelectedIndex = 1 Then
                StrGenerl = StrGenerl & " and FrmValue=13"
            End If

            If DUOrder.SelectedIndex = 0 Then
                StrGenerl = StrGenerl & " Order By Price DESC"
                StrGenerlOrder = "Order By Price DESC"
            ElseIf DUOrder.SelectedIndex = 1 Then
                StrGenerl = StrGenerl & " Order By Price  ASC"
                StrGenerlOrder = "Order By Price  ASC"
            ElseIf DUOrder.SelectedIndex = 2 Then
                StrGenerl = StrGenerl & " ORDER BY Cast(InvoiceID as int) "
                StrGenerlOrder = "Order By InvoiceID"
            ElseIf DUOrder.SelectedIndex = 3 Then
                StrGenerl = StrGenerl & " Order By DateGr"
                StrGenerlOrder = "Order By DateGr"
            ElseIf DUOrder.SelectedIndex = 4 Then
                If currentLanguage = "ar-Sa" Then
                    StrGenerl = StrGenerl & " Order By PCName"
                    StrGenerlOrder = "Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    StrGenerl = StrGenerl & " Order By PCNameEng"
                    StrGenerlOrder = "Order By PCNameEng"
                End If
                '<----------------------------------------------------------------------------
            ElseIf DUOrder.SelectedIndex = 5 Then
                StrGenerl = StrGenerl & " Order By ItemID"
                StrGenerlOrder = "Order By ItemID"
            Else
                If currentLanguage = "ar-Sa" Then
                    StrGenerl = StrGenerl & " Order By ItemName"
                    StrGenerlOrder = "Order By ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    StrGenerl = StrGenerl & " Order By ItemNameEng"
                    StrGenerlOrder = "Order By ItemNameEng"
                End If
            End If
            '<----------------------------------------------------------------------------
            Dim FieldITemByName As String = ""
            Dim FieldUnitsByName As String = ""
            Dim FieldPCNameByName As String = ""

            If currentLanguage = "ar-Sa" Then
                FieldITemByName = "ItemName"
                FieldUnitsByName = "Units"
                FieldPCNameByName = "PCName"

            ElseIf currentLanguage = "en-Us" Then
                FieldITemByName = "ItemNameEng"
                FieldUnitsByName = "UnitsEng"
                FieldPCNameByName = "PCNameEng"
            End If

            '======================================================================== END WHERE
            Ad = New SqlClient.SqlDataAdapter("SELECT ROW_NUMBER() OVER(" & StrGenerlOrder & ") as S," & "InvNo as InvoiceID," & "DateGr,ItemID," &
            FieldPCNameByName & " as PCName," &
            FieldITemByName & " as ItemName," & FieldUnitsByName & " as Units," &
            "Quantity,QuantityBouns,case when Quantity=0 then 0 else Round(((NetDetails-DiscountDetails)/Quantity),2) End as Price," &
            " Round((NetDetails-DiscountDetails),2) as NetDetails,TaxDetails," &
            "Round((NetDetails-DiscountDetails+TaxDetails),2) as OtherPrice,FrmValue FROM ViewSalesPriceItems where BranchID=" & BranchID & " " & StrGenerl & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            Ad.SelectCommand.Parameters.AddWithValue("@FromDate", FromDate1)
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate", ToDate1)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "ViewSalesPriceItems")
            Me.DGVINVOICE.DataSource = Tb.Tables("ViewSalesPriceItems")
            Call ADDTotal()
            Call MoveRow()


        Catch ex As Exception

        End Try

        Clsmain.DBOperation()
        FrmPleaseWait.Close()
    End Sub

    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try


            If Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then

                If Val(Me.DGVINVOICE.CurrentRow.Cells("FrmValue").Value) = 12 Then

                    Dim Frm As New FrmPurchaseInvoices
                    If Clsmain.GetSizeWForm("Purch") <> "0" Then
                        Frm.Width = Clsmain.GetSizeWForm("Purch")
                    End If
                    Frm.GetTypeAddj("0", Clsmain.GetInvoiceRef(Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()



                ElseIf Val(Me.DGVINVOICE.CurrentRow.Cells("FrmValue").Value) = 13 Then

                    Dim Frm As New FrmReturnPurchasesInvoices
                    If Clsmain.GetSizeWForm("RPurch") <> "0" Then
                        Frm.Width = Clsmain.GetSizeWForm("RPurch")
                    End If
                    Frm.GetTypeAddj("0", Clsmain.GetInvoiceRef(Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))

                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Function SumTotal(ByVal T As String)
        Dim tot As Object
        Try

            tot = Math.Round(Val(Tb.Tables("ViewSalesPriceItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)


        Catch ex As Exception
            tot = 0
        End Try
        Return tot
    End Function

    Private Sub ADDTotal()
        Try
            '=========
            Dim ROW3 As DataRow = Me.Tb.Tables("ViewSalesPriceItems").NewRow
            ROW3("DateGr") = "======"
            ROW3("ItemID") = "==========="
            ROW3("Units") = "====="
            ROW3("PCName") = "==========="
            Me.Tb.Tables("ViewSalesPriceItems").Rows.Add(ROW3)
            '=========
            Dim ROW1 As DataRow = Me.Tb.Tables("ViewSalesPriceItems").NewRow
            ROW1("PCName") = Clsmain.GetMsg("TotalN")
            ROW1("Quantity") = SumTotal("Quantity")
            ROW1("QuantityBouns") = SumTotal("QuantityBouns")
            ROW1("NetDetails") = SumTotal("NetDetails")
            ROW1("OtherPrice") = SumTotal("OtherPrice")
            ROW1("TaxDetails") = SumTotal("TaxDetails")
            Me.Tb.Tables("ViewSalesPriceItems").Rows.Add(ROW1)
            '=========
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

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
        Call BTNPRINTED()

    End Sub
    Public Function BTNPRINTED()
        Try
            Dim FromDate1 As String = ""
            Dim ToDate1 As String = ""
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then FromDate1 = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then ToDate1 = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            Dim Report_name As String = ""
            Dim Hd As String = ""
            If currentLanguage = "ar-Sa" Then
                If ChAddTax.Checked = True Then
                    Report_name = Application.StartupPath & "\PurchasesPriceItemsTax.rpt"

                Else
                    Report_name = Application.StartupPath & "\PurchasesPriceItems.rpt"

                End If

                If Me.CmbTypeDoc.SelectedIndex = 0 Then
                    Hd = "تقرير" & " " & "حركة أسعار شراء" & " " & "الأصناف" & " " & "من تاريخ " & ": " & FromDate1 & " " & " إلى تاريخ " & ": " & ToDate1 & ""
                ElseIf Me.CmbTypeDoc.SelectedIndex = 1 Then
                    Hd = "تقرير" & " " & "حركة أسعار مرتجعات شراء" & " " & "الأصناف" & " " & "من تاريخ " & ": " & FromDate1 & " " & "إلى تاريخ " & ": " & ToDate1 & ""
                End If


            ElseIf currentLanguage = "en-Us" Then
                If ChAddTax.Checked = True Then
                    Report_name = Application.StartupPath & "\PurchasesPriceItemsTaxEng.rpt"

                Else
                    Report_name = Application.StartupPath & "\PurchasesPriceItemsEng.rpt"

                End If
                If Me.CmbTypeDoc.SelectedIndex = 0 Then
                    Hd = " Report Of " & "Price Purchase" & " " & "Items From Date " & ": " & FromDate1 & " " & "To Date " & ": " & ToDate1 & ""
                ElseIf Me.CmbTypeDoc.SelectedIndex = 1 Then
                    Hd = " Report Of " & "Price Return Purchase" & " " & "Items From Date " & ": " & FromDate1 & " " & "To Date " & ": " & ToDate1 & ""
                End If
            End If
            Dim objRpt As New Reports.ClsReport


            objRpt.SetvaluesForReport("", Tb, Report_name, "ViewSalesPriceItems")

            Dim FRM As New Reports.FrmMainReport
            FRM.GetValue(2, Hd)
            FRM.Show()

        Catch ex As Exception

        End Try
    End Function

    Private Sub FrmPricePurchaseItems_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then Call LoadDispaySearchAddItem()
        ItemsNo = ""
        ProID = ""
    End Sub

    Private Sub SetThisFormPermissions()
        Dim ClsPermission As New Classes.ClsPermissions
        BtnShow.Enabled = ClsPermission.HasPermission(PermissionString, 195)
        BtnPrint.Enabled = ClsPermission.HasPermission(PermissionString, 196)

    End Sub

    Private Sub CmbCustomerName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCustomerName.SelectedIndexChanged

    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click

    End Sub

    Private Sub ChAddTax_CheckedChanged(sender As Object, e As EventArgs) Handles ChAddTax.CheckedChanged
        Try
            If ChAddTax.Checked = False Then


                DGVINVOICE.Columns("OtherPrice").Visible = False
                DGVINVOICE.Columns("TaxDetails").Visible = False
                DGVINVOICE.Columns("PCName").Visible = True
            Else


                DGVINVOICE.Columns("OtherPrice").Visible = True
                DGVINVOICE.Columns("TaxDetails").Visible = True
                DGVINVOICE.Columns("PCName").Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
