' Manages the warehouse and batch part of the item form and prints barcode labels for the current
' item. New warehouse rows are validated, added to the in-memory table TbWB and shown in
' DataGridView1; a non-empty RQ instead overwrites the grid row at that index. TxtItemNo is shared
' by every query here, and changing it refreshes the on-screen barcode. The barcode routines read
' registry settings: printbarcode is the printer, CompanyName becomes the Location field,
' StandBarcode picks the grouped or plain layout, and ChprintBarcode chooses preview or direct
' printing.
Imports ClsMain
Imports Classes.ClsMain
Imports BasicData.ClsMain
Imports System.Drawing.Graphics
Imports System.Drawing.Printing
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True unless one check fails: no warehouse is chosen; RequstQty is "True" and both
    ''' the reorder point and request quantity are zero; or the batch number belongs to another item
    ''' in this branch and the user answers No.
    ''' </summary>
    Public Function ValidationsDataWare() As Boolean
        ValidationsDataWare = True
        If Len(CmbWarehouseNAme.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehouseNAme.Focus()
            ValidationsDataWare = False
        Else
            If RequstQty = "True" Then
                ' Val gives 0 for blank or non-numeric text, so two empty boxes also fail this
                ' check.
                If (Val(Txtpoint.Text) = 0.0) And (Val(Txtrequset.Text) = 0.0) Then
                    MessageBox.Show(Clsmain.GetMsg("SelectPointQty"), Clsmain.GetMsg("HeaderRepN"))
                    Txtpoint.Focus()
                    ValidationsDataWare = False
                    Exit Function
                End If
            End If
            If TxtNotesNo.Text.Trim() <> "" Then
                ' Any result other than "0" is taken as the ID of another item in the same branch
                ' that already uses this batch number, and that ID is shown in the prompt. Single
                ' quotes are doubled so the typed text stays inside the SQL literal.
                Dim sdrItemExistT As String = Clsmain.MaxAccount("Select ItemID from Quantity where BatchNo =N'" & TxtNotesNo.Text.Replace("'", "''") & "' and ItemID<>N'" & TxtItemNo.Text.Replace("'", "''") & "' and BranchID=" & BranchID & "")
                If sdrItemExistT <> "0" Then
                    Dim sAnswer As String
                    ' Yes accepts the shared batch number and validation continues; No returns
                    ' focus to the batch box and fails validation.
                    sAnswer = MessageBox.Show(Clsmain.GetMsg("BachnoRep") & vbCrLf & Clsmain.GetMsg("ItemNo") & sdrItemExistT & vbCrLf & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    If sAnswer = vbYes Then
                    Else
                        TxtNotesNo.Focus()
                        ValidationsDataWare = False
                        Exit Function
                    End If
                Else
                End If

            Else
            End If
        End If
    End Function

    ''' <summary>
    ''' Adds a warehouse row when RQ is empty, and updates the grid row at index RQ otherwise.
    ''' Nothing happens while BtnSave is disabled.
    ''' </summary>
    Private Sub BtnAddWare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddWare.Click
        If BtnSave.Enabled = False Then Exit Sub
        Dim RR As Integer = 0
        Try
            ' An empty result means no expiry date. The year check is then skipped, and
            ' ExpireDayNo is stored as 0 below.
            Dim EXPIREDATE As String = Clsmain.GETEXPIRDATE(DtExpireData.Text)
            If EXPIREDATE <> "" Then
                ' Rejects an expiry date earlier than the beginning of the current financial year,
                ' which GetEnter4 reads from FinancialYear for FinancialID. The two values are
                ' compared as they are returned.
                If EXPIREDATE < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                    MessageBox.Show(Clsmain.GetMsg("DateExpirNotInYear"), Clsmain.GetMsg("HeaderRepN"))
                    DtExpireData.Focus()
                    Exit Sub
                End If
            Else
            End If
            If RQ = "" Then
                ' A new row is allowed only when no invoice line exists for this item, warehouse,
                ' branch and batch. Otherwise the EditQtyWar message is shown and nothing is
                ' added.
                If Clsmain.MaxAccount("Select count(*) from ViewAllInvoice_InvoiceDetails where ItemID=N'" & TxtItemNo.Text.Replace("'", "''") & "'" & " and WarehouseID=" & CmbWarehouseNAme.SelectedValue & " and BranchID=" & BranchID & " and BatchNo='" & TxtNotesNo.Text.Trim.Replace("'", "''") & "'"
                                        ) = 0 Then
                    If ValidationsDataWare() Then
                        ' The row is added only when IsValisWa returns False for the chosen
                        ' warehouse and trimmed batch number, after ValidationsDataWare has
                        ' passed.
                        If IsValisWa(CmbWarehouseNAme.SelectedValue, TxtNotesNo.Text.Trim) = False Then
                            Dim MyRowWBack As DataRow
                            ' The column names here match the grid cells written in the edit
                            ' branch below.
                            MyRowWBack = TbWB.NewRow()
                            MyRowWBack("WareHouseID") = CmbWarehouseNAme.SelectedValue
                            MyRowWBack("CmbWarehouse") = CmbWarehouseNAme.Text
                            MyRowWBack("QuantityInW") = Val(TxtQtyOpen.Text)
                            MyRowWBack("QuantityAvW") = Val(TxtQtyAv.Text)
                            MyRowWBack("RequestQuantity") = Val(Txtrequset.Text)
                            MyRowWBack("RequestPoint") = Val(Txtpoint.Text)
                            MyRowWBack("BatchNo") = TxtNotesNo.Text.Trim
                            MyRowWBack("ColorID") = CmbColor.SelectedValue
                            MyRowWBack("SizeID") = CmbSize.SelectedValue
                            MyRowWBack("ExpireDate") = EXPIREDATE
                            If EXPIREDATE = "" Then
                                MyRowWBack("ExpireDayNo") = 0
                            Else
                                MyRowWBack("ExpireDayNo") = Val(DUDayNo.Text)
                            End If

                            TbWB.Rows.Add(MyRowWBack)
                            ' DataGridView1 is rebound to TbWB after each add so the new row
                            ' appears.
                            DataGridView1.DataSource = TbWB
                            ' Clears the entry fields for the next warehouse row; the numeric
                            ' boxes receive the text "0".
                            TxtQtyOpen.Text = 0
                            TxtQtyAv.Text = 0
                            Txtpoint.Text = 0
                            Txtrequset.Text = 0
                            TxtNotesNo.Text = ""
                            CmbColor.SelectedValue = 0
                            CmbSize.SelectedValue = 0
                            FillData()
                        End If
                    End If
                Else
                    MessageBox.Show(Clsmain.GetMsg("EditQtyWar"), Clsmain.GetMsg("HeaderRepN"))
                End If
            Else
                ' Edit path: RQ is converted to a row index. Warehouse and available-quantity
                ' cells are not changed here, only quantities, batch, expiry, colour and size.
                DataGridView1.Rows(RQ).Cells("QuantityInW").Value = Val(TxtQtyOpen.Text)
                DataGridView1.Rows(RQ).Cells("RequestQuantity").Value = Val(Txtrequset.Text)
                DataGridView1.Rows(RQ).Cells("RequestPoint").Value = Val(Txtpoint.Text)
                DataGridView1.Rows(RQ).Cells("BatchNo").Value = TxtNotesNo.Text.Trim
                DataGridView1.Rows(RQ).Cells("ExpireDate").Value = EXPIREDATE
                DataGridView1.Rows(RQ).Cells("ColorID").Value = CmbColor.SelectedValue
                DataGridView1.Rows(RQ).Cells("SizeID").Value = CmbSize.SelectedValue
                If EXPIREDATE = "" Then
                    DataGridView1.Rows(RQ).Cells("ExpireDayNo").Value = 0
                Else
                    DataGridView1.Rows(RQ).Cells("ExpireDayNo").Value = Val(DUDayNo.Text)
                End If
                ' This path also clears the expiry date text and resets RQ, so the next click adds
                ' a new row again.
                DtExpireData.Text = ""
                TxtQtyOpen.Text = 0
                TxtQtyAv.Text = 0
                Txtpoint.Text = 0
                Txtrequset.Text = 0
                TxtNotesNo.Text = ""
                CmbColor.SelectedValue = 0
                CmbSize.SelectedValue = 0
                RQ = ""
                FillData()
            End If
            ' The batch box is re-enabled only when ActiveBatchNo is "True"; otherwise its enabled
            ' state is left as it is.
            If ActiveBatchNo = "True" Then
                TxtNotesNo.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))


        End Try
    End Sub
    ''' <summary>
    ''' Every change to the item number, including one made in code, refreshes the barcode display.
    ''' </summary>
    Private Sub TxtItemNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNo.TextChanged
        ShowBarCode()
    End Sub

    ''' <summary>
    ''' Reads the first SettingSystem row and makes its NamePrintVouchars printer the Windows
    ''' default through the WScript.Network COM object. Any error is ignored.
    ''' </summary>
    Sub SeletPrinterBar()
        Dim cnTest As New SqlClient.SqlConnection
        Try
            Dim PD1 As New Drawing.Printing.PrintDocument
            cnTest.ConnectionString = SqlConstring
            cnTest.Open()
            Dim Qry As New SqlClient.SqlCommand
            Qry.Connection = cnTest
            Qry.CommandText = "SELECT * from SettingSystem"
            Dim dr As SqlClient.SqlDataReader = Qry.ExecuteReader
            If dr.Read = True Then
                Dim default1 As String
                default1 = PD1.PrinterSettings.PrinterName
                Dim ws = CreateObject("WScript.Network")
                ws.SetDefaultPrinter(dr.Item("NamePrintVouchars").ToString)
                ' PD1 is local to this method, so only the change of default printer lasts after
                ' it returns.
                PD1.PrinterSettings.PrinterName = dr.Item("NamePrintVouchars").ToString
            End If
            Qry.Dispose()
            dr.Close()
            cnTest.Close()
        Catch ex As Exception
        Finally
            ' Closing here covers early exits caused by exceptions; calling Close on a connection
            ' that is already closed does nothing.
            cnTest.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Prints a chosen number of labels for the selected unit. A barcode printer must already be
    ''' set in the registry.
    ''' </summary>
    Private Sub BtnPrintBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintBar.Click
        Try
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printbarcode") = "" Then
                MessageBox.Show("الرجاء تحديد طابعة الباركود في خيارات النظام - please select print barcode", "")
                Exit Sub
            End If
            If TxtItemNo.Text.Trim <> "" Then
                Dim PRINTNO As Integer
                ' The InputBox text is converted to Integer. Cancel or non-numeric input raises an
                ' exception that the empty Catch absorbs, so nothing prints.
                PRINTNO = InputBox("أدخل عدد طباعة ملصق الباركود", "Print Barcode \ طباعة الباركود", "", -1, -1)
                If PRINTNO <= 0 Then Exit Sub
                BtnPrintItemBarcode(PRINTNO, CmbUnitName.SelectedValue)
            End If
        Catch ex As Exception


        End Try
    End Sub
    ''' <summary>
    ''' Loads the data for one item and unit into a DataSet, binds it to BarcodeItems.rpt and prints
    ''' the number of copies in NOP, one job at a time. For example, NOP "3" gives three
    ''' PrintToPrinter calls of one copy each.
    ''' </summary>
    Function BtnPrintItemBarcode(ByVal NOP As String, ByVal UnID As String)
        Dim sSerachTerm As String
        Dim WithTax As String = ""
        Dim WithLocation As String = ""
        Dim CaNam As String = ""
        ' Only the culture names "ar-Sa" and "en-Us" choose a name column; any other value leaves
        ' CaNam empty.
        If currentLanguage = "ar-Sa" Then
            CaNam = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            CaNam = "ItemNameEng"
        End If
        If ShowTax = "True" Then
            ' With ShowTax on, AmountVan is added as a percentage before rounding. For example,
            ' UnitSalesPrice 100 and AmountVan 15 give 100 + 100*15*0.01 = 115.00.
            WithTax = "Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2)"
        Else
            WithTax = "Round(UnitSalesPrice,2)"
        End If

        If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CompanyName") = "" Then
            WithLocation = ""
        Else
            ' The company name is passed to the query as the @Location parameter and returned as
            ' the Location column.
            WithLocation = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CompanyName")
        End If

        ' Label code: ItemID alone when UnitBarcode is empty or equal to ItemID, otherwise
        ' ItemID-UnitBarcode. For example, ItemID "A1" with UnitBarcode "777" gives "A1-777" and
        ' Barcode "!777!". ExpireDate is the earliest batch expiry for the item in this branch.
        sSerachTerm = _
"Select case when UnitBarcode='' then ItemID when UnitBarcode=ItemID then ItemID else ItemID +'-' + UnitBarcode end as ItemID," & CaNam & " as ItemName, case when UnitBarcode='' then '!'+ItemID+'!' else '!'+UnitBarcode+'!' end as Barcode," & WithTax & " as PriceSales,@Location as Location,OtherData,(Select Min(ExpireDate) from Quantity where Quantity.ItemID=ViewUnits.ItemID and Quantity.BranchID=" & BranchID & ") as ExpireDate from ViewUnits  where ItemID=@ItemID and UnitID=" & UnID & " and BranchID=" & BranchID & ""

        Dim DS As New DataSet
        Dim cn As New SqlClient.SqlConnection(SqlConstring)
        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sSerachTerm, cn)
        da.SelectCommand.Parameters.AddWithValue("@Location", WithLocation)
        ' The item number goes in as a parameter. The unit and branch are joined into the SQL text
        ' directly.
        da.SelectCommand.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
        DS.Clear()
        da.Fill(DS, "ViewAllMovement")
        Dim ReportName As String
        ReportName = Application.StartupPath & "\BarcodeItems.rpt"
        Report.Load(ReportName)
        Report.SetDataSource(DS)
        Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printbarcode")
        Dim x As Double
        Dim CountRec As Double
        CountRec = Val(NOP)
        ' CountRec comes from Val, so text that is not a number gives 0 and the loop prints
        ' nothing.
        For x = 1 To CountRec
            Report.PrintToPrinter(1, True, 0, 0)
        Next
        ' Fill opens and closes a closed connection by itself, so this Close only makes sure it is
        ' closed.
        cn.Close()
    End Function
    ''' <summary>
    ''' Prints one standard label sheet covering every unit of the item, with no unit filter. It
    ''' adds unit and group names in the current language, and the sales price is returned as
    ''' PriceAverage. Errors are shown in a message box.
    ''' </summary>
    Function BTNPRINTEDBARCODE()
        Try

            Dim DS As New DataSet
            Dim ReportName As String
            Dim CaNam As String = ""
            Dim CaNamM As String = ""
            Dim CaNamG As String = ""
            Dim WithTax As String = ""
            Dim WithLocation As String = ""
            If currentLanguage = "ar-Sa" Then
                CaNam = "ItemName"
                CaNamM = "MName"
                CaNamG = "Groups"
            ElseIf currentLanguage = "en-Us" Then
                CaNam = "ItemNameEng"
                CaNamM = "MNameEng"
                CaNamG = "GroupsEng"
            End If
            If ShowTax = "True" Then
                WithTax = "Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2)"
            Else
                WithTax = "Round(UnitSalesPrice,2)"
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CompanyName") = "" Then
                WithLocation = ""
            Else
                WithLocation = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CompanyName")
            End If
            Dim cp As New SqlClient.SqlDataAdapter("Select UnitID,ItemID," & CaNam & " as ItemName," & CaNamM & " as Units," & CaNamG & " as Groups, Case when UnitBarcode='' then '!'+ItemID+'!' else '!'+UnitBarcode+'!' end as Barcode," & WithTax & " as PriceAverage,@Location as Location,OtherData,(Select Min(ExpireDate) from Quantity where Quantity.ItemID=ViewUnits.ItemID and Quantity.BranchID=" & BranchID & ") as ExpireDate from ViewUnits  where ItemID=@ItemID and BranchID=" & BranchID & "", SqlConstring)
            cp.SelectCommand.Parameters.AddWithValue("@Location", WithLocation)
            cp.SelectCommand.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            Dim cmdbp As New SqlClient.SqlCommandBuilder(cp)
            DS.Clear()
            cp.Fill(DS, "ViewIndexOfItems")
            ReportName = ""
            ' StandBarcode "True" selects the grouped layout; any other value selects the plain
            ' layout. Both file names end in 1, unlike the preview layouts.
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "StandBarcode") = "True" Then

                ReportName = Application.StartupPath & "\BarcodeItemsStandGroup1.rpt"
            Else
                ReportName = Application.StartupPath & "\BarcodeItemsStand1.rpt"

            End If
            Report.Load(ReportName)
            Report.SetDataSource(DS)
            ' Printing goes straight to the registry barcode printer, one copy, with no preview.
            Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printbarcode")
            Report.PrintToPrinter(1, True, 0, 0)

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function

    ''' <summary>
    ''' Loads the same data as BTNPRINTEDBARCODE, without the UnitID column, and opens it in the
    ''' report viewer form instead of printing. Errors are ignored.
    ''' </summary>
    Function BTNPRINTEDBARCODEREPORT()
        Try

            Dim DS As New DataSet
            Dim CaNam As String = ""
            Dim CaNamM As String = ""
            Dim CaNamG As String = ""
            Dim WithTax As String = ""
            Dim WithLocation As String = ""

            If currentLanguage = "ar-Sa" Then
                CaNam = "ItemName"
                CaNamM = "MName"
                CaNamG = "Groups"
            ElseIf currentLanguage = "en-Us" Then
                CaNam = "ItemNameEng"
                CaNamM = "MNameEng"
                CaNamG = "GroupsEng"
            End If
            If ShowTax = "True" Then
                WithTax = "Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2)"
            Else
                WithTax = "Round(UnitSalesPrice,2)"
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CompanyName") = "" Then
                WithLocation = ""
            Else
                WithLocation = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CompanyName")
            End If
            Dim cp As New SqlClient.SqlDataAdapter("Select ItemID," & CaNam & " as ItemName," & CaNamM & " as Units," & CaNamG & " as Groups, Case when UnitBarcode='' then '!'+ItemID+'!' else '!'+UnitBarcode+'!' end as Barcode," & WithTax & " as PriceAverage,@Location as Location,OtherData,(Select Min(ExpireDate) from Quantity where Quantity.ItemID=ViewUnits.ItemID and Quantity.BranchID=" & BranchID & ") as ExpireDate from ViewUnits  where ItemID=@ItemID and BranchID=" & BranchID & "", SqlConstring)
            cp.SelectCommand.Parameters.AddWithValue("@Location", WithLocation)
            cp.SelectCommand.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            Dim cmdbp As New SqlClient.SqlCommandBuilder(cp)
            DS.Clear()
            cp.Fill(DS, "ViewIndexOfItems")
            Dim SelText As String = ""
            Dim DSR As New Reports.DSReport
            Dim ReportNameReport As String = ""
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "StandBarcode") = "True" Then
                ReportNameReport = Application.StartupPath & "\BarcodeItemsStandGroup.rpt"
            Else
                ReportNameReport = Application.StartupPath & "\BarcodeItemsStand.rpt"

            End If
            Dim RptCls As New Reports.ClsReport
            ' The report file, DataSet and table name are passed to ClsReport with an empty
            ' selection text. This happens before FrmMainReport is shown.
            RptCls.SetvaluesForReport(SelText, DS, ReportNameReport, "ViewIndexOfItems")
            Dim FormRP As New Reports.FrmMainReport
            FormRP.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Enter moves focus from the state combo to CmbNotes, continuing the chain that starts at
    ''' CmbType. Focus errors are ignored.
    ''' </summary>
    Private Sub CmbStats_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbStats.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNotes.Focus()
        End Select
    End Sub

    Private Sub CmbStats_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbStats.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter moves focus from the type combo to CmbStats.
    ''' </summary>
    Private Sub CmbType_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbType.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbStats.Focus()
        End Select
    End Sub

    Private Sub CmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbType.SelectedIndexChanged
        ' Index 0 lets the user type opening and available quantities, and index 1 makes them
        ' read-only. Other indexes leave both boxes unchanged.
        If CmbType.SelectedIndex = 0 Then
            TxtQtyOpen.ReadOnly = False
            TxtQtyAv.ReadOnly = False
        ElseIf CmbType.SelectedIndex = 1 Then
            TxtQtyOpen.ReadOnly = True
            TxtQtyAv.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the first tab and CmbUnitItems. F2 reloads the unit list from MainData in the
    ''' current language.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitItems.Focus()
                TabControl1.SelectedIndex = 0
            Case Keys.F2
                ' The current unit is saved before the refill and selected again afterwards, so
                ' reloading keeps the user's choice.
                Dim UnitSelect As Integer = CmbUnitName.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", CmbUnitName)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", CmbUnitName)
                End If
                CmbUnitName.SelectedValue = UnitSelect
        End Select
    End Sub
    ''' <summary>
    ''' Leaving the unit combo any way, not only with Enter, also switches to the first tab and
    ''' focuses CmbUnitItems.
    ''' </summary>
    Private Sub CmbUnitName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.Leave
        TabControl1.SelectedIndex = 0
        CmbUnitItems.Focus()
    End Sub

    ''' <summary>
    ''' After the modal tree dialog closes, GRTREE and ITTREE are copied into the group combo and
    ''' item number. Setting TxtItemNo also refreshes the barcode through TextChanged.
    ''' </summary>
    Private Sub BtnTreeAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTreeAcc.Click
        Try
            Dim FrmTre As New FrmTreeItems
            FrmTre.ShowDialog()
            CmbGruopName.SelectedValue = GRTREE
            TxtItemNo.Text = ITTREE
            TxtItemNameArb.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the item image form for the current item number; an empty number does nothing.
    ''' </summary>
    Private Sub PBImageItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBImageItem.Click
        If TxtItemNo.Text.Trim <> "" Then
            Dim frmIm As New FrmImageItems
            frmIm.GETITEMSNO(TxtItemNo.Text)
            frmIm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens FrmBarCode as a sibling MDI child, passing an extra filter on the current item ID
    ''' together with the arguments "In" and "2". A barcode printer must be set first.
    ''' </summary>
    Private Sub BtnPrintMBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintMBar.Click
        If TxtItemNo.Text.Trim <> "" Then
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printbarcode") = "" Then
                MessageBox.Show("الرجاء تحديد طابعة الباركود في خيارات النظام - please select print barcode", "")
                Exit Sub
            End If
            Dim Where As String = ""
            Where += "  And ItemID=N'" & TxtItemNo.Text.Replace("'", "''") & "'"
            Dim Frm As New FrmBarCode
            Frm.GetAllNo(Where, "In", "2")
            Frm.MdiParent = Me.MdiParent
            Frm.Show()
        End If

    End Sub
    Private Sub BtnStandBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStandBarcode.Click
        Try
            If TxtItemNo.Text.Trim <> "" Then
                ' CBool raises an exception when ChprintBarcode is empty or not a Boolean, and the
                ' empty Catch then absorbs it. "True" opens the preview; "False" checks the
                ' printer setting and then prints directly.
                If CBool(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintBarcode")) Then
                    BTNPRINTEDBARCODEREPORT()
                Else
                    If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printbarcode") = "" Then
                        MessageBox.Show("الرجاء تحديد طابعة الباركود في خيارات النظام - please select print barcode", "")
                        Exit Sub
                    End If
                    BTNPRINTEDBARCODE()
                End If
            End If
        Catch ex As Exception


        End Try
    End Sub


End Class
