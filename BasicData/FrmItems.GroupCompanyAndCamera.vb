' Handles events for the item entry form: key-driven focus movement, reloading lookup combo boxes,
' deriving unit prices from the average price, handling tax rates, attaching a camera image and
' proposing the next item number within a group. Pressing Enter moves focus along fixed chains of
' fields, one for the item header, one for unit prices and one for warehouse quantities. The
' numeric-keypad plus key reloads a combo box from MainData and keeps its selection, and for some
' combos it also opens FrmSearchData to pick a value. Most editing actions run only while BtnSave
' is enabled. The shared values X, ItemGroupAuto, ItemAuto, TaxPer and FileNameImage change what
' several handlers do.
Imports Classes
Imports System.IO
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter moves to CmbGruopNameS. The plus key reloads the group list, then lets the user search
    ''' for a value that replaces the selection.
    ''' </summary>
    Private Sub CmbGruopName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGruopName.KeyUp
        ' With On Error Resume Next, a failing statement is skipped and the next one still runs,
        ' so a failed reload still reaches the search dialog.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbGruopNameS.Focus()
            Case Keys.Add
                Dim PreSel As Integer = 0
                Dim STnum As String = ""
                Dim inDataS As New DataSet
                ' The selection is saved before filldataset rebinds the list, because rebinding
                ' would otherwise lose it. CInt of an empty SelectedValue gives 0.
                PreSel = CInt(CmbGruopName.SelectedValue)
                ' The subquery drops any MDCode that some row with the same MFrmValue names as its
                ' PerNo, so the list holds only codes no other row points to.
                STnum = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2 and MDCode Not In (Select PerNo from MainData where MFrmValue=2)"
                Clsmain.filldataset(CmbGruopName, inDataS, STnum, "2")
                CmbGruopName.SelectedValue = PreSel

                Dim Frm As New FrmSearchData
                Frm.Frm = "31"
                Frm.ShowDialog()
                ' The dialog returns "0" when nothing was chosen, and then the restored selection
                ' stays.
                If Frm.NOR = "0" Then
                Else
                    CmbGruopName.SelectedValue = Frm.NOR
                End If

        End Select

    End Sub

    Private Sub CmbGruopName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbGruopName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks an entry, not when code sets
    ''' SelectedValue, so only user choices renumber the item.
    ''' </summary>
    Private Sub CmbGruopName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGruopName.SelectionChangeCommitted
        SerialGroupItems()

    End Sub

    ''' <summary>
    ''' Proposes the next item number in the selected group: the largest numeric ItemID in that
    ''' group plus one. It runs only when ItemGroupAuto is on, saving is enabled and X is False. For
    ''' example, if the group's highest ItemID is 57, TxtItemNo becomes 58.
    ''' </summary>
    Sub SerialGroupItems()
        If CBool(ItemGroupAuto) Then
            If Me.BtnSave.Enabled = True Then
                If X = False Then
                    ' The group code is joined into the SQL text as it stands. ItemIDs are cast to
                    ' Int so that "10" sorts above "9".
                    TxtItemNo.Text = Clsmain.MaxAccount("Select max(CAST(ItemID AS  Int)) as D from Items where MDCodeGroup=" & CmbGruopName.SelectedValue & "") + 1
                    ' A result of 0 or 1 (for example when the lookup yields 0 for an empty group)
                    ' leaves the number box blank instead of proposing a value.
                    If TxtItemNo.Text = "0" Or TxtItemNo.Text = "1" Then
                        TxtItemNo.Text = ""
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' When ItemAuto is on, only digits, Enter (13), Backspace (8) and character 0 get through.
    ''' Every other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub TxtItemNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtItemNo.KeyPress
        If CBool(ItemAuto) Then
            If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works only while editing. FrmTakeImage runs modally, and a non-empty FileNameImage
    ''' afterwards means an image is ready. The image is shown, copied into the Images folder under
    ''' the startup path, shown again from the copy, and TxtImageLog ends up holding the relative
    ''' path.
    ''' </summary>
    Private Sub BtnCamrItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCamrItems.Click
        If Me.BtnSave.Enabled = True Then
            Dim STrPath As String = ""
            Dim FrmCam As New FrmTakeImage
            FrmCam.ShowDialog()
            If Not FileNameImage = "" Then
                OpenFileDialog1.FileName = FileNameImage
                SetItemImage(OpenFileDialog1.FileName)
                TxtImageLog.Text = OpenFileDialog1.FileName
                ' The Images folder is created on first use so that the copy below has a target.
                If Directory.Exists(Application.StartupPath & "\Images") Then
                Else
                    Directory.CreateDirectory(Application.StartupPath & "\Images")
                End If
                Dim strDirectory As String = Application.StartupPath & "\Images\"
                ' When the destination ends in a backslash, FileSystemObject.CopyFile puts the
                ' file into that folder under its own name. True overwrites a file of the same
                ' name.
                Dim objFso As Scripting.FileSystemObject = New Scripting.FileSystemObjectClass
                objFso.CopyFile(TxtImageLog.Text, strDirectory, True)
                objFso = Nothing
                ' The loop keeps the last piece after splitting on backslashes, which is the file
                ' name: "C:\Temp\a.jpg" gives "a.jpg".
                Dim Ary As Array = TxtImageLog.Text.Split("\")
                Dim STRFileName As String = ""
                For I = 0 To Ary.Length - 1
                    STRFileName = Ary(I)

                Next
                TxtImageLog.Text = STRFileName
                STrPath = "\Images\" & STRFileName
                ' The picture is reloaded from the copy in Images, so what is shown matches what
                ' the stored path points to.
                If File.Exists(Application.StartupPath & "\Images\" & TxtImageLog.Text) Then SetItemImage(strDirectory & TxtImageLog.Text)
                STRFileName = strDirectory & STRFileName
                ' The stored value is relative, for example "\Images\a.jpg", and it resolves
                ' against Application.StartupPath.
                TxtImageLog.Text = STrPath
            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads a picture into PBImageItem without keeping the file open. The decoded image is copied
    ''' into a new Bitmap, and both the stream and the decoded image are disposed.
    ''' FileShare.ReadWrite lets the file be opened even while another handle writes to it. If the
    ''' path cannot be opened, FileStream throws and the exception goes to the caller.
    ''' </summary>
    Private Sub SetItemImage(ByVal path As String)
        ' The old image is kept here and disposed only after the new one is assigned, so the box
        ' never shows a disposed image.
        Dim OldImage As Image = PBImageItem.Image
        Using Fs As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Using Img As Image = Image.FromStream(Fs)
                PBImageItem.Image = New Bitmap(Img)
            End Using
        End Using
        If OldImage IsNot Nothing Then OldImage.Dispose()
    End Sub

    Private Sub TxtNotesNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNotesNo.GotFocus

    End Sub

    Private Sub TxtNotes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNotesNo.TextChanged

    End Sub

    Private Sub TabPage5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage5.Click

    End Sub

    ''' <summary>
    ''' Minimum price = average price plus the percentage of it, rounded to 3 decimals. For example,
    ''' average 20 with 15 gives 20 + 3 = 23. Val reads blank or non-numeric text as 0.
    ''' </summary>
    Private Sub TxtUminPriceP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUminPriceP.Leave
        Try
            ' The markup goes through a String and is read back with Val on the next line.
            Dim PercentSales As String = Val(Me.TxtUAvaragePrice.Text) * Val(Me.TxtUminPriceP.Text) / 100
            Me.TxtUminPrice.Text = Math.Round((Val(TxtUAvaragePrice.Text) + Val(PercentSales)), 3)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works like the group combo, with MFrmValue 6 and a different search form. Enter moves to
    ''' CmbModeName.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbModeName.Focus()
            Case Keys.Add
                Dim PreSel As Integer = 0
                Dim STnum As String = ""
                Dim inDataS As New DataSet
                PreSel = CInt(CmbCompany.SelectedValue)
                STnum = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6 and MDCode Not In (Select PerNo from MainData where MFrmValue=6)"
                Clsmain.filldataset(CmbCompany, inDataS, STnum, "2")
                CmbCompany.SelectedValue = PreSel

                Dim Frm As New FrmSearchData
                Frm.Frm = "30"
                Frm.ShowDialog()
                If Frm.NOR = "0" Then
                Else
                    CmbCompany.SelectedValue = Frm.NOR
                End If

        End Select
    End Sub

    Private Sub CmbCompany_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCompany.LostFocus

    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Warehouse chain on Enter: CmbWarehouseNAme, TxtQtyOpen, TxtQtyAv, Txtpoint, Txtrequset, then
    ''' CmbSize or BtnAddWare, CmbColor, TxtNotesNo, then DtExpireData or BtnAddWare.
    ''' </summary>
    Private Sub TxtQtyOpen_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQtyOpen.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQtyAv.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' The plus key reloads warehouses for the current BranchID from the view, using the Arabic or
    ''' English name column according to currentLanguage. The match must be exactly "ar-Sa" or
    ''' "en-Us"; any other value skips the reload, but the saved selection is still set again.
    ''' </summary>
    Private Sub CmbWarehouseNAme_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouseNAme.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQtyOpen.Focus()
            Case Keys.Add
                Dim i As Integer = CInt(CmbWarehouseNAme.SelectedValue)
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, CmbWarehouseNAme)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, CmbWarehouseNAme)
                End If
                CmbWarehouseNAme.SelectedValue = i
        End Select
    End Sub

    ''' <summary>
    ''' Each time rows are added, every row except the new-row placeholder is numbered again from 1
    ''' in column "S". With three data rows they read 1, 2, 3, whichever row was just added.
    ''' </summary>
    Private Sub DGVINVOICEJ_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICEJ.RowsAdded
        Try
            Dim I As Integer = 1
            For Each DGR As DataGridViewRow In DGVINVOICEJ.Rows
                If Not DGR.IsNewRow Then
                    DGR.Cells("S").Value = I
                    I += 1
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Puts the current cell in the first column of the last entry in Rows. That entry is the
    ''' new-row placeholder when the grid shows one. An empty grid is left as it is.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICEJ.Rows.Count > 0 Then
                Dim Ro As Integer = DGVINVOICEJ.Rows.Count - 1
                DGVINVOICEJ.CurrentCell = DGVINVOICEJ(0, Ro)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError stops DataGridView from showing its default error dialog. The error is
    ''' then ignored.
    ''' </summary>
    Private Sub DGVINVOICEJ_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICEJ.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub TxtUWohPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUWohPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUBarcode.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Item header chain on Enter: BtnNew, TxtItemNo, TxtItemNameArb, and from TxtItemNameEng on to
    ''' TxtExtraDate, TxtLocation, TxtManufactureNo, CmbCompany, CmbModeName, CmbGruopName,
    ''' CmbGruopNameS, CmbType.
    ''' </summary>
    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtItemNo.Focus()
        End Select
    End Sub

    Private Sub TxtItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtItemNameArb.Focus()
        End Select
    End Sub

    Private Sub TxtManufactureNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtManufactureNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbCompany.Focus()
        End Select
    End Sub

    Private Sub TxtExtraDate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtExtraDate.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtLocation.Focus()
        End Select
    End Sub

    Private Sub TxtLocation_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtLocation.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtManufactureNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Unit price chain on Enter: TxtUAvaragePrice, TxtUPriceP, TxtUPrice, TxtUPriceAfter if
    ''' visible, TxtUminPriceP, TxtUminPrice, TxtUWohPriceP, TxtUWohPrice, TxtUBarcode, ChKDefu,
    ''' BtnAddUnit, CmbUnitItems.
    ''' </summary>
    Private Sub TxtUminPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUminPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUWohPriceP.Focus()
        End Select
    End Sub

    Private Sub TxtUBarcode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUBarcode.GotFocus

    End Sub
    Private Sub TxtUBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUBarcode.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ChKDefu.Focus()
        End Select
    End Sub

    Private Sub BtnAddUnit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAddUnit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitItems.Focus()
        End Select
    End Sub

    Private Sub TxtQtyAv_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQtyAv.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Txtpoint.Focus()
        End Select
    End Sub

    Private Sub BtnSave_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnSave.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnNew.Focus()
        End Select
    End Sub


    ''' <summary>
    ''' While editing, switching tabs puts focus on the first field of the chosen tab: CmbUnitItems
    ''' on tab 0 and CmbWarehouseNAme on tab 1.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If Me.BtnSave.Enabled = True Then
            If TabControl1.SelectedIndex = 0 Then
                CmbUnitItems.Focus()
            ElseIf TabControl1.SelectedIndex = 1 Then
                CmbWarehouseNAme.Focus()
            End If
        End If

    End Sub

    Private Sub TxtCostOpen_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCostOpen.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUCostSales.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter goes to the expiry date only when that control is enabled, otherwise straight to
    ''' BtnAddWare.
    ''' </summary>
    Private Sub TxtNotes_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNotesNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If DtExpireData.Enabled = True Then
                    DtExpireData.Focus()
                Else
                    BtnAddWare.Focus()
                End If

        End Select
    End Sub

    Private Sub TxtUminPriceP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUminPriceP.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUminPrice.Focus()
        End Select
    End Sub
    Private Sub TxtUPriceP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUPriceP.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUPrice.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Same formula as the minimum price, applied to the sale price.
    ''' </summary>
    Private Sub TxtUPriceP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUPriceP.Leave
        Try
            Dim PercentSales As String = Val(Me.TxtUAvaragePrice.Text) * Val(Me.TxtUPriceP.Text) / 100
            Me.TxtUPrice.Text = Math.Round((Val(TxtUAvaragePrice.Text) + Val(PercentSales)), 3)
        Catch ex As Exception
        End Try

    End Sub
    Private Sub TxtUWohPriceP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUWohPriceP.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUWohPrice.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Same formula again, written to TxtUWohPrice.
    ''' </summary>
    Private Sub TxtUWohPriceP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUWohPriceP.Leave
        Try
            Dim PercentSales As String = Val(Me.TxtUAvaragePrice.Text) * Val(Me.TxtUWohPriceP.Text) / 100
            Me.TxtUWohPrice.Text = Math.Round((Val(TxtUAvaragePrice.Text) + Val(PercentSales)), 3)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter skips the price-after-tax box while it is hidden. While editing, the plus key shows or
    ''' hides that box together with its label, which also changes where Enter goes next.
    ''' </summary>
    Private Sub TxtUPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtUPriceAfter.Visible = False Then
                    TxtUminPriceP.Focus()
                Else
                    TxtUPriceAfter.Focus()
                End If
            Case Keys.Add
                If Me.BtnSave.Enabled = True Then
                    If Me.TxtUPriceAfter.Visible = True Then
                        LblPerTax.Visible = False
                        TxtUPriceAfter.Visible = False
                    Else
                        LblPerTax.Visible = True
                        TxtUPriceAfter.Visible = True
                    End If
                End If
        End Select
    End Sub

    Private Sub TxtUAvaragePrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUAvaragePrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUPriceP.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' One handler serves several text boxes. SuppressKeyPress on Enter keeps the key from reaching
    ''' the box as a character (and from beeping in single-line boxes), so the KeyUp handlers can
    ''' simply move focus.
    ''' </summary>
    Private Sub TxtItemNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItemNameArb.KeyDown, TxtNotesNo.KeyDown, TxtLocation.KeyDown, TxtItemNo.KeyDown, TxtManufactureNo.KeyDown, TxtExtraDate.KeyDown, TxtUBarcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub barcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barcode.Click

    End Sub

    Private Sub TxtTaxAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtProfit.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Tax rates above 100 are reset to 0: typing 150 gives 0. Setting Text raises TextChanged
    ''' again, which now sees 0 and does nothing.
    ''' </summary>
    Private Sub TxtTaxAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTaxAmount.TextChanged
        If Val(TxtTaxAmount.Text) > 100 Then
            TxtTaxAmount.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Enter skips the tax amount box when it is disabled.
    ''' </summary>
    Private Sub CmbTax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTax.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtTaxAmount.Enabled = False Then
                    TxtProfit.Focus()
                Else
                    TxtTaxAmount.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbTax_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTax.SelectedIndexChanged
        TaxDisplay()
    End Sub
    ''' <summary>
    ''' Runs only while editing. The first tax entry disables the rate and sets it to 0. Any other
    ''' entry enables it, and when X is False it fills in the default TaxPer and moves focus there.
    ''' </summary>
    Sub TaxDisplay()
        Try
            If BtnSave.Enabled = True Then
                If Me.CmbTax.SelectedIndex = 0 Then
                    Me.TxtTaxAmount.Enabled = False
                    Me.TxtTaxAmount.Text = 0
                Else
                    Me.TxtTaxAmount.Enabled = True
                    If X = False Then
                        Me.TxtTaxAmount.Text = Val(TaxPer)
                        TxtTaxAmount.Focus()
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens FrmSerialData without blocking, as a child of this form's MDI parent.
    ''' </summary>
    Private Sub BtnDesginNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesginNotes.Click
        Dim form As New FrmSerialData
        form.MdiParent = Me.MdiParent
        form.Show()
    End Sub


    ''' <summary>
    ''' One handler serves the three price boxes. On leaving any of them while editing,
    ''' GetPercentUnit runs.
    ''' </summary>
    Private Sub TxtUPrice_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUPrice.Leave, TxtUminPrice.Leave, TxtUWohPrice.Leave
        If Me.BtnSave.Enabled = True Then
            GetPercentUnit()
        End If
    End Sub

    Private Sub TxtUPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUPrice.TextChanged
        ' Price after tax = price × (1 + rate/100), rounded to 3 decimals: 100 at 15 gives 115. It
        ' runs on every change to TxtUPrice, including the change made by the TxtUPriceAfter Leave
        ' handler.
        Me.TxtUPriceAfter.Text = Math.Round(Val(TxtUPrice.Text) + Val(TxtUPrice.Text) * Val(TxtTaxAmount.Text) * 0.01, 3)
    End Sub

    Private Sub TxtUPriceAfter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUPriceAfter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUminPriceP.Focus()
        End Select
    End Sub

    Private Sub TxtUPriceAfter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUPriceAfter.Leave
        ' Works the net price back from the after-tax price: 115 at 15 gives 115 / 1.15 = 100.
        ' Setting TxtUPrice then recomputes TxtUPriceAfter from the rounded net. For example, 10
        ' at 15 gives 8.696, and the after-tax box becomes 10 again (8.696 × 1.15 = 10.0004, which
        ' rounds to 10). A rate of 0 divides by 1.
        Me.TxtUPrice.Text = Math.Round(Val(TxtUPriceAfter.Text) / (Val(TxtTaxAmount.Text) * 0.01 + 1), 3)
    End Sub

    Private Sub TxtUPriceAfter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUPriceAfter.TextChanged

    End Sub

    ''' <summary>
    ''' Opens FrmCopyTaxAllItems without blocking, under the same MDI parent.
    ''' </summary>
    Private Sub BtnVatItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVatItems.Click
        Dim FProfit As New FrmCopyTaxAllItems
        FProfit.MdiParent = Me.MdiParent
        FProfit.Show()
    End Sub
    ''' <summary>
    ''' Switches input to the English keyboard layout when the English name box gets focus.
    ''' </summary>
    Private Sub TxtItemNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNameEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub
    Private Sub TxtItemNameEng_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItemNameEng.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtExtraDate.Focus()
        End Select
    End Sub

    Private Sub TxtItemNameEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtItemNameEng.TextChanged

    End Sub

    Private Sub TxtQtyAv_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQtyAv.TextChanged

    End Sub

    ''' <summary>
    ''' Enter goes to CmbSize only when it is enabled, otherwise to BtnAddWare.
    ''' </summary>
    Private Sub Txtrequset_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtrequset.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbSize.Enabled = False Then
                    BtnAddWare.Focus()
                Else
                    CmbSize.Focus()
                End If
        End Select
    End Sub

    Private Sub Txtpoint_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtpoint.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Txtrequset.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Works like the group combo with MFrmValue 15, but without filtering on PerNo. Enter moves to
    ''' CmbGruopName.
    ''' </summary>
    Private Sub CmbModeName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbModeName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbGruopName.Focus()
            Case Keys.Add
                Dim PreSel As Integer = 0
                Dim STnum As String = ""
                Dim inDataS As New DataSet
                PreSel = CInt(CmbModeName.SelectedValue)
                STnum = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
                Clsmain.filldataset(CmbModeName, inDataS, STnum, "2")
                CmbModeName.SelectedValue = PreSel

                Dim Frm As New FrmSearchData
                Frm.Frm = "12"
                Frm.ShowDialog()
                If Frm.NOR = "0" Then
                Else
                    CmbModeName.SelectedValue = Frm.NOR
                End If

        End Select
    End Sub

    Private Sub CmbModeName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbModeName.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Works like CmbModeName with MFrmValue 17. Enter moves to CmbType.
    ''' </summary>
    Private Sub CmbGruopNameS_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGruopNameS.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbType.Focus()
            Case Keys.Add
                Dim PreSel As Integer = 0
                Dim STnum As String = ""
                Dim inDataS As New DataSet
                PreSel = CInt(CmbGruopNameS.SelectedValue)
                STnum = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
                Clsmain.filldataset(CmbGruopNameS, inDataS, STnum, "2")
                CmbGruopNameS.SelectedValue = PreSel

                Dim Frm As New FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()
                If Frm.NOR = "0" Then
                Else
                    CmbGruopNameS.SelectedValue = Frm.NOR
                End If

        End Select
    End Sub

    Private Sub CmbGruopNameS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbGruopNameS.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The plus key only reloads the list from MainData (MFrmValue 19) and restores the selection.
    ''' Unlike the group, company and mode combos, it opens no search dialog.
    ''' </summary>
    Private Sub CmbSize_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbSize.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbColor.Focus()
            Case Keys.Add
                Dim PreSel As Integer = 0
                Dim STnum As String = ""
                Dim inDataS As New DataSet
                PreSel = CInt(CmbSize.SelectedValue)
                STnum = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=19"
                Clsmain.filldataset(CmbSize, inDataS, STnum, "2")
                CmbSize.SelectedValue = PreSel


        End Select
    End Sub

    ''' <summary>
    ''' Same reload as CmbSize, using MFrmValue 18. Enter moves to TxtNotesNo.
    ''' </summary>
    Private Sub CmbColor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbColor.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNotesNo.Focus()
            Case Keys.Add
                Dim PreSel As Integer = 0
                Dim STnum As String = ""
                Dim inDataS As New DataSet
                PreSel = CInt(CmbColor.SelectedValue)
                STnum = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=18"
                Clsmain.filldataset(CmbColor, inDataS, STnum, "2")
                CmbColor.SelectedValue = PreSel

        End Select
    End Sub

    Private Sub ChKDefu_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChKDefu.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddUnit.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Users without the LISTEditMainDatas permission must pass FrmConfimPasswordPIN, and a PForm.P
    ''' of 0 ends the handler. After the modal FrmDeleteMulteItems closes, the item list is refilled
    ''' and the form moves to the last record.
    ''' </summary>
    Private Sub BtnDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteAll.Click
        If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
            Dim PForm As New FrmConfimPasswordPIN
            PForm.ShowDialog()
            If PForm.P = 0 Then
                Exit Sub
            End If
        End If
        Dim FormEdit As New FrmDeleteMulteItems
        FormEdit.ShowDialog()
        Clsmain.FILLCOMBOBOXORDERUSER4("Items", "ItemID", "ID", LisNo, "", PermissionString)
        BTNLASTRECORD()
    End Sub

    ''' <summary>
    ''' Opens the movement form for the current item number as a non-blocking MDI child. A blank
    ''' number opens nothing. GetItem is called before Show.
    ''' </summary>
    Private Sub BtnItemOnly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnItemOnly.Click
        If TxtItemNo.Text.Trim <> "" Then
            Dim Frm As New Inventory_Stocks.FrmMovementItemsOnly
            Frm.GetItem(TxtItemNo.Text)
            Frm.MdiParent = Me.MdiParent
            Frm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the purchase price form: the item is loaded with GetItem first, and nothing
    ''' happens when the item number is blank.
    ''' </summary>
    Private Sub PriePurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PriePurchase.Click
        If TxtItemNo.Text.Trim <> "" Then
            Dim Frm As New Purchases.FrmPricePurchaseItems
            Frm.GetItem(TxtItemNo.Text)
            Frm.MdiParent = Me.MdiParent
            Frm.Show()
        End If
    End Sub
End Class
