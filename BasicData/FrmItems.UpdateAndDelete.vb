' Edits, saves, deletes and prints inventory items on the item form, and manages the item picture
' and the unit grid while an item is being edited. Editing starts in BTNUPDATERECORD, which stores
' the starting item number in ITE, disables buttons and reloads the grids. UPDATERECORD then sends
' every field to the Update_Items stored procedure and, when a row is reported changed, writes
' branch units and warehouse quantities and puts the buttons back. OpenFileDialog1.FileName is the
' picture state shared by BtnLoadImage_Click, BtnDeleteImage_Click and UPDATERECORD: empty means
' no new picture, "-1" means the picture was removed, and anything else is the file to store.
' ProcessCmdKey sends function keys to the same routines as the toolbar, but only while the
' matching button is enabled.
Imports System.Data.SqlClient
Imports System.IO
Imports BasicData.Clsmain
Imports BasicData.ModBaiscData
Imports BarcodeLib

Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the item being edited through the Update_Items stored procedure. The connection is
    ''' opened before the Try, so a failure to open is not caught here and goes to the caller.
    ''' </summary>
    Private Sub UPDATERECORD()

        Dim SqlConnection1 As New SqlConnection()
        SqlConnection1.ConnectionString = SqlConstring
        SqlConnection1.Open()


        Dim cmd As SqlCommand
        cmd = New SqlCommand()
        cmd.Connection = SqlConnection1
        cmd.CommandType = CommandType.StoredProcedure
        Try

            Dim intResult As Integer


            cmd.Parameters.Clear()
            cmd.CommandText = "Update_Items"


            ' Thirty parameters (indices 0 to 29) are added here and later filled by position.
            ' Adding, removing or reordering any Add shifts every later index in the assignments
            ' below. For example, @Images is index 7 and @NotIm is index 15.
            cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeGroup", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeUnit", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@FactoryNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@OtherData", SqlDbType.NText).Direction = ParameterDirection.Input

            cmd.Parameters.Add("@Barcode", SqlDbType.NText).Direction = ParameterDirection.Input

            cmd.Parameters.Add("@Images", SqlDbType.Image).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BarcodeValue", SqlDbType.Int).Direction = ParameterDirection.Input

            cmd.Parameters.Add("@Location", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RequestQuantity", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RequestPoint", SqlDbType.Float).Direction = ParameterDirection.Input

            cmd.Parameters.Add("@ProfitSales", SqlDbType.Int).Direction = ParameterDirection.Input

            cmd.Parameters.Add("@ShowItemNoBar", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ShowItemNameBar", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeGroup1", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeGroup2", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeGroup3", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeGroup4", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TypeItems", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StatsItems", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AmountVan", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StatsTax", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeGroup5", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@IteWeight", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            cmd.Parameters.Add("@ProviderID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StatusSerialNo", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@FavoritesItems", SqlDbType.Bit).Direction = ParameterDirection.Input

            ' Values are set by position. Some go to differently named parameters: @OtherData
            ' takes TxtExtraDate and @Barcode takes txtEncoded.
            cmd.Parameters(0).Value = TxtItemNo.Text
            cmd.Parameters(1).Value = CmbGruopName.SelectedValue
            cmd.Parameters(2).Value = CmbUnitName.SelectedValue
            cmd.Parameters(3).Value = TxtItemNameArb.Text
            cmd.Parameters(4).Value = TxtManufactureNo.Text
            cmd.Parameters(5).Value = TxtExtraDate.Text
            cmd.Parameters(6).Value = txtEncoded.Text


            ' Reads the picture state. An empty name (no picture chosen this edit) and "-1"
            ' (picture removed) both send NULL for @Images. Any other value is read from disk as
            ' the new picture.
            If (OpenFileDialog1.FileName <> "") Then
                If (OpenFileDialog1.FileName <> "-1") Then
                    Dim fs As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
                    Dim br As New BinaryReader(fs)
                    ' The array is sized to the file, so a 20,000-byte file gives indices 0 to
                    ' 19999, and the whole file is read into it in one call.
                    Dim bytearray(0 To fs.Length - 1) As Byte
                    br.Read(bytearray, 0, fs.Length)
                    br.Close()
                    fs.Close()
                    cmd.Parameters(7).Value = bytearray
                Else
                    cmd.Parameters(7).Value = DBNull.Value
                End If
            Else

                cmd.Parameters(7).Value = DBNull.Value
            End If

            ' These values are fixed and ignore the form: @BarcodeValue 19, both request fields 0,
            ' both Show flags True, @MDCodeGroup3 and @MDCodeGroup4 0, and @ProviderID 0 further
            ' down.
            cmd.Parameters(8).Value = 19
            cmd.Parameters(9).Value = TxtLocation.Text
            cmd.Parameters(10).Value = 0
            cmd.Parameters(11).Value = 0
            ' Val parses the leading number and ignores the rest, so "12.5%" gives 12.5 and an
            ' empty box gives 0.
            cmd.Parameters(12).Value = Val(TxtProfit.Text)
            cmd.Parameters(13).Value = True
            cmd.Parameters(14).Value = True
            ' @NotIm separates the two NULL picture cases. An empty name gives 1, while "-1" from
            ' BtnDeleteImage_Click gives 0. A newly chosen file also gives 0.
            If (OpenFileDialog1.FileName <> "") Then
                cmd.Parameters(15).Value = 0
            Else
                cmd.Parameters(15).Value = 1
            End If

            cmd.Parameters(16).Value = CmbCompany.SelectedValue
            cmd.Parameters(17).Value = CmbGruopNameS.SelectedValue
            cmd.Parameters(18).Value = 0
            cmd.Parameters(19).Value = 0
            ' These three store the position in the list, not a value. Reordering the items in
            ' CmbType, CmbStats or CmbTax changes the stored codes, and an empty selection stores
            ' -1.
            cmd.Parameters(20).Value = CmbType.SelectedIndex
            cmd.Parameters(21).Value = CmbStats.SelectedIndex
            cmd.Parameters(22).Value = Val(TxtTaxAmount.Text)
            cmd.Parameters(23).Value = CmbTax.SelectedIndex
            cmd.Parameters(24).Value = TxtItemNameEng.Text
            cmd.Parameters(25).Value = CmbModeName.SelectedValue
            cmd.Parameters(26).Value = TxtWeight.Text
            cmd.Parameters(27).Value = 0
            ' @StatusSerialNo is True only for the first entry of CmbNotes. Any other index,
            ' including -1, gives False.
            If (CmbNotes.SelectedIndex = 0) Then
                cmd.Parameters(28).Value = True
            Else
                cmd.Parameters(28).Value = False
            End If
            cmd.Parameters(29).Value = ChFav.Checked

            ' ExecuteNonQuery returns the affected row count. If the procedure reports no count it
            ' returns -1, and the follow-up block below is skipped.
            intResult = cmd.ExecuteNonQuery

            ' The log entry is written whether or not a row changed. It receives both the current
            ' item number and ITE, the number captured when editing began.
            Clsmain.SaveAllTransferItems("تعديل صنف", 5, 1, TxtItemNo.Text, 0, ITE)


            ' The follow-up steps run only when at least one row was affected. Clearing FileName
            ' resets the picture state, so the next save without a new choice sends NULL with
            ' @NotIm set to 1 and does not read the same file again.
            If intResult > 0 Then
                BtnNew.Focus()

                TxtItemNo.ReadOnly = True
                InsertUnitInBracnhes()

                InsertItemWareQuantity()
                InsertItemWareQuantityBranches()

                BTNENABLEDTRUE()
                DataGridViewU.AllowUserToAddRows = False
                OpenFileDialog1.FileName = ""
                EditQtyStock()
                RecordCount()
                FillGridUnit()
                FillData()
            End If

        Catch ex As Exception
            ' The error is shown, and execution continues to the cleanup below.
            MessageBox.Show(ex.Message)
        End Try
        ' Reached after success or after a reported exception.
        cmd.Dispose()
        SqlConnection1.Close()

    End Sub
    ''' <summary>
    ''' Loads the Images column of the current item into PBImageItem. An empty array, NULL or any
    ''' failure leaves the box empty.
    ''' </summary>
    Private Sub SHOWPHOTO()
        Dim mybyte() As Byte
        Try
            Dim SqlConnection1 As New SqlConnection()
            SqlConnection1.ConnectionString = SqlConstring
            Dim SqlSHOW As String = "SELECT Images FROM dbo.Items WHERE ItemID = @ItemID"
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            Dim cmd As New SqlCommand(SqlSHOW, SqlConnection1)
            cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            mybyte = TryCast(cmd.ExecuteScalar, Byte())
            ' A NULL column or a missing row leaves mybyte Nothing and clears the picture, as an
            ' empty array does, so the connection is still closed below.
            If mybyte IsNot Nothing AndAlso mybyte.Length > 0 Then

                ' The stream is built over the fetched bytes. The Write copies the array onto
                ' itself and leaves the position at the end before the Bitmap reads it.
                Dim mystr As New IO.MemoryStream(mybyte, True)
                mystr.Write(mybyte, 0, mybyte.Length)
                PBImageItem.Image = New Bitmap(mystr)
                mystr.Close()
            Else
                PBImageItem.Image = Nothing
            End If
            SqlConnection1.Close()
        Catch ex As Exception
            ' Bad image bytes or a database error end here silently with no picture shown.
            PBImageItem.Image = Nothing
        End Try
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Puts the form into edit mode for the item shown in TxtItemNo. An empty number shows a
    ''' message and stops. Without the LISTEditMainDatas permission, a PIN dialog must confirm, and
    ''' P = 0 cancels.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        OpenFileDialog1.FileName = ""
        If TxtItemNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
            Dim FormPassword As New Classes.FrmConfimPasswordPIN
            FormPassword.ShowDialog()
            If FormPassword.P = 0 Then Exit Sub
        End If
        ' ITE keeps the item number as it was when editing started, and UPDATERECORD passes it to
        ' the log. X = True is set here for code that reads it.
        ITE = TxtItemNo.Text
        X = True


        BtnEnableFalse()
        TaxDisplay()
        ClearText()

        ' FillGridWaBranch runs before the ReadOnly change below, so it still sees the ReadOnly
        ' value left by the previous mode.
        FillGridUnit()
        FillGridWaBranch()

        FillData()
        ' Only holders of permission 366 may change the item number itself during an edit.
        If ClsPer.HasPermission(PermissionString, 366) = True Then
            TxtItemNo.ReadOnly = False
        Else
            TxtItemNo.ReadOnly = True
        End If
        TxtItemNameArb.Focus()


    End Sub

    ''' <summary>
    ''' Fills DataGridView1 with the warehouse quantity rows of this item in the current branch. The
    ''' warehouse name column depends on the language: BWBrWaName for ar-Sa, BWBrWaNameEng for
    ''' en-Us.
    ''' </summary>
    Private Sub FillGridWaBranch()

        Dim Fieldname As String = ""
        If currentLanguage = "ar-Sa" Then
            Fieldname = "BWBrWaName"
        ElseIf currentLanguage = "en-Us" Then
            Fieldname = "BWBrWaNameEng"
        End If
        ' When the item number is editable, the query asks for item number "-". The grid gets the
        ' same columns but only rows stored under "-". Otherwise the current item is bound as a
        ' parameter.
        If TxtItemNo.ReadOnly <> True Then
            AdWB = New SqlDataAdapter("Select WareHouseID,(SELECT " & Fieldname & " FROM  BranchsAndWarehouse WHERE  BWCode=Quantity.WareHouseID) AS CmbWarehouse,QuantityIn as QuantityInW ,QuantityAv as QuantityAvW,RequestPoint,RequestQuantity ,'' as SizeName,'' as ColorName,BatchNo,ExpireDate,ExpireDayNo,ColorID,SizeID from Quantity" _
                                      & " where ItemID=N'" & "-" & "' and BranchID=" & BranchID & "", SqlConstring)
        Else
            AdWB = New SqlDataAdapter("Select WareHouseID,(SELECT " & Fieldname & " FROM  BranchsAndWarehouse WHERE  BWCode=Quantity.WareHouseID) AS CmbWarehouse,QuantityIn as QuantityInW ,QuantityAv as QuantityAvW,RequestPoint,RequestQuantity ,'' as SizeName,'' as ColorName,BatchNo,ExpireDate,ExpireDayNo,ColorID,SizeID from Quantity" _
                                     & " where ItemID=@ItemID and BranchID=" & BranchID & "", SqlConstring)
            AdWB.SelectCommand.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
        End If
        ' The SqlCommandBuilder lets AdWB generate insert, update and delete commands from this
        ' select when the table is later written back.
        cmdWB = New SqlCommandBuilder(AdWB)
        ' Clear removes the old rows but keeps the columns, so Fill does not pile rows on top of
        ' the previous item's rows.
        TbWB.Clear()
        AdWB.Fill(TbWB)
        DataGridView1.DataSource = TbWB


    End Sub
    ''' <summary>
    ''' Returns 1 when the summed available quantity for this item in the current branch is above
    ''' zero, else 0. With no rows SUM gives NULL, which isnull turns into 0.
    ''' </summary>
    Public Function GetWarehouseQty()
        ' The result is set to 0 first, so any exception, which is swallowed below, returns 0. For
        ' example, rows of 3 and -3 sum to 0 and give 0, while a single row of 0.5 gives 1.
        Try
            GetWarehouseQty = 0
            Dim SqlConnection1 As New SqlConnection()
            SqlConnection1.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand()
            cmd.Connection = SqlConnection1
            SqlConnection1.Open()
            cmd.CommandText = "SELECT isnull(sum(QuantityAv),0) as QuantityAv  FROM Quantity WHERE ItemID =@ItemID And  BranchID=@BranchID "
            cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim DR As SqlDataReader
            DR = cmd.ExecuteReader
            If DR.Read = True Then
                If CDbl(DR!QuantityAv.ToString) > 0 Then
                    GetWarehouseQty = 1
                End If
            End If
            cmd.Dispose()
            DR.Close()
            SqlConnection1.Close()

        Catch ex As Exception

        End Try

    End Function

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Leaves edit mode without saving. It resets the picture state, re-enables the buttons, locks
    ''' the item number, stops new unit rows and then moves to the last record rather than the one
    ''' that was being edited.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        OpenFileDialog1.FileName = ""

        BTNENABLEDTRUE()
        TxtItemNo.ReadOnly = True

        DataGridViewU.AllowUserToAddRows = False

        BTNLASTRECORD()

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub

    ''' <summary>
    ''' Each shortcut runs its routine only while the matching button is enabled, so shortcuts
    ''' follow the same mode as the toolbar. The function never assigns a result, so it returns
    ''' False and the key still goes on to the focused control. Keys: F2 new, F3 edit, F4 print, F5
    ''' save, F6 undo, F7 find, F8 delete, Escape close.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                FindRecord()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If

        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Deletes the current item after a Yes/No question that defaults to No. It also asks for a PIN
    ''' when the LISTEditMainDatas permission is missing.
    ''' </summary>
    Public Sub DELETEDRECORD()
        Dim Answer As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Answer = vbYes Then
            If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
                Dim FormPassword As New Classes.FrmConfimPasswordPIN
                FormPassword.ShowDialog()
                If FormPassword.P = 0 Then Exit Sub
            End If
            Dim cn = New SqlConnection()
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cms As New SqlCommand()
            cms.Connection = cn
            cms.CommandType = CommandType.Text
            Try
                ' Both statements share the @ItemID parameter. If the Items delete throws, the
                ' ItemsJoin delete, the log, the combo refill and the move are all skipped, and
                ' the NotDeleteN message is shown.
                cms.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                cms.CommandText = "Delete from Items  where  ItemID =@ItemID"
                cms.ExecuteNonQuery()
                cms.CommandText = "Delete ItemsJoin where JoinItem=@ItemID"
                cms.ExecuteNonQuery()
                Clsmain.SaveAllTransfer("حذف صنف", 5, 2, TxtItemNo.Text, 0)
                ' After a successful delete, the item list is reloaded and the form moves to the
                ' last record, so it no longer shows the deleted item.
                Clsmain.FILLCOMBOBOXORDERUSER4("Items", "ItemID", "ID", LisNo, "", PermissionString)
                BTNLASTRECORD()
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            cms.Dispose()
            cn.Close()

        Else
            Exit Sub
        End If
    End Sub
    Private Sub BtnDeleteImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteImage.Click
        OpenFileDialog1.FileName = "-1"
        PBImageItem.Image = Nothing
    End Sub

    ''' <summary>
    ''' Switches the keyboard to English for typing item numbers. A failure to switch is ignored.
    ''' </summary>
    Private Sub TxtItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Although the name suggests a combo box, this runs on TxtItemNo.TextAlignChanged and redraws
    ''' the barcode.
    ''' </summary>
    Private Sub cbEncodeType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtItemNo.TextAlignChanged
        ShowBarCode()
    End Sub
    Private Sub TxtItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNo.Leave

        ShowBarCode()

    End Sub

    Private Sub TxtCostSales_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUCostSales.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub


    Private Sub TxtFillQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFillQty.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Lets only digits (codes 48 to 57), the dot (46) and backspace (8) reach these numeric boxes.
    ''' Any other key, such as "-" or ",", is marked handled and dropped.
    ''' </summary>
    Private Sub TxtRequestPoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUCostSales.KeyPress, TxtUAvaragePrice.KeyPress, TxtProfit.KeyPress, TxtFillQty.KeyPress, TxtQtyAv.KeyPress, TxtQtyOpen.KeyPress, TxtUWohPrice.KeyPress, TxtUminPrice.KeyPress, TxtUPrice.KeyPress, TxtUWohPriceP.KeyPress, TxtUminPriceP.KeyPress, TxtUPriceP.KeyPress, TxtCostOpen.KeyPress, TxtTaxAmount.KeyPress, Txtrequset.KeyPress, Txtpoint.KeyPress

        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If

    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Opens the items report for the current branch. An empty item number lists every item in the
    ''' branch. Otherwise it lists items whose number starts with the typed text, so "A1" matches
    ''' "A1" and "A10". Single quotes are doubled before the text goes into the literal.
    ''' </summary>
    Public Function BTNPRINTED()
        Try

            Dim SQL As String = ""
            Dim Rpt As New Reports.DSReport
            If TxtItemNo.Text = "" Then
                SQL = "Select * from ViewItems where BranchID=" & BranchID & ""
            Else
                SQL = "Select * from ViewItems where BranchID=" & BranchID & " and ItemID  like N'" & TxtItemNo.Text.Replace("'", "''") & "%'"
            End If
            Dim ReportPath As String = ""

            ' Items.rpt is used for ar-Sa and ItemsEng.rpt for en-Us. Any other language leaves
            ' the path empty. Errors anywhere in printing are swallowed.
            If currentLanguage = "ar-Sa" Then
                ReportPath = Application.StartupPath & ("\Items.rpt")
            ElseIf currentLanguage = "en-Us" Then
                ReportPath = Application.StartupPath & ("\ItemsEng.rpt")
            End If

            Dim RptCon As New Reports.ClsReport
            RptCon.SetvaluesForReport(SQL, Rpt, ReportPath, "ViewItems")
            Dim frmrpt = New Reports.FrmMainReport
            frmrpt.Show()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Lets the user pick a picture, previews it, copies it into the Images folder under the
    ''' startup path and leaves the relative path in TxtImageLog. Any failure ends the handler
    ''' silently.
    ''' </summary>
    Private Sub BtnLoadImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoadImage.Click

        Try

            Dim sarray() As String
            Dim count As Integer
            Dim FILEIMAGE As String = ""
            Dim Sa As String = ""

            OpenFileDialog1.Filter = ("JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*")
            With OpenFileDialog1
                .FilterIndex = 1
                .Title = Clsmain.GetMsg("SelectIamge")
                .ShowDialog()
                ' The dialog result is not checked. Only a non-empty FileName updates the preview
                ' and TxtImageLog.
                If Not Len(.FileName) = 0 Then
                    PBImageItem.Image = Image.FromFile(OpenFileDialog1.FileName)
                    TxtImageLog.Text = OpenFileDialog1.FileName

                End If
                If System.IO.Directory.Exists(Application.StartupPath & "\Images") = True Then
                Else
                    System.IO.Directory.CreateDirectory(Application.StartupPath & "\Images")
                End If

                Dim DESPATH As String = Application.StartupPath & "\Images\"
                Dim SourcePath As String = TxtImageLog.Text

                Dim objFSO As New Scripting.FileSystemObject
                ' The destination ends in a backslash, so the file keeps its name in the Images
                ' folder, and an existing copy is overwritten.
                objFSO.CopyFile(SourcePath, DESPATH, True)
                objFSO = Nothing

                ' The loop leaves the last path segment. For example, "C:\pics\a.jpg" gives
                ' "a.jpg", so Sa becomes "\Images\a.jpg".
                sarray = TxtImageLog.Text.Split("\")
                FILEIMAGE = ""
                For count = 0 To sarray.Length - 1
                    FILEIMAGE = sarray(count)
                Next
                TxtImageLog.Text = FILEIMAGE
                Sa = "\Images\" & FILEIMAGE
                If System.IO.File.Exists(Application.StartupPath & "\Images\" & TxtImageLog.Text) = True Then
                    PBImageItem.Image = Image.FromFile(DESPATH & TxtImageLog.Text)
                End If

                ' The limit is 153600 bytes (150 × 1024) and is checked on the chosen file. A
                ' larger file clears the preview and FileName, so a save then sends NULL with
                ' @NotIm set to 1. The copy already made in Images stays there.
                If New System.IO.FileInfo(OpenFileDialog1.FileName).Length > 153600 Then 'Here the image size is set to 150Kb
                    PBImageItem.Image = Nothing
                    .FileName = ""
                    MessageBox.Show(Clsmain.GetMsg("SelectImageSize"), Clsmain.GetMsg("HeaderRep"))
                End If
                FILEIMAGE = DESPATH & FILEIMAGE
                TxtImageLog.Text = Sa

            End With
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Works only while Save is enabled, that is, during an edit. A click in the DeleteU column
    ''' removes that unit row. A click anywhere else loads the row into the unit entry boxes and
    ''' keeps its index in RU.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewU.CellClick
        Try
            If BtnSave.Enabled = False Then Exit Sub
            If e.ColumnIndex = DataGridViewU.CurrentRow.Cells("DeleteU").ColumnIndex Then
                DeleteROW = e.RowIndex.ToString

                ' A header click has RowIndex -1, so RemoveAt throws and the catch ignores it.
                DataGridViewU.Rows.RemoveAt(DeleteROW)
                DeleteROW = ""
                CmbUnitItems.Focus()
                RU = ""
            Else
                RU = e.RowIndex.ToString

                CmbUnitItems.SelectedValue = DataGridViewU.CurrentRow.Cells("UnitID").Value
                TxtFillQty.Text = DataGridViewU.CurrentRow.Cells("Qty").Value
                ' Prices are shown rounded to three decimals. For example, 2.34567 becomes 2.346,
                ' and an empty cell becomes 0 through Val.
                TxtCostOpen.Text = Math.Round(Val(DataGridViewU.CurrentRow.Cells("UnitPriceCostOpen").Value), 3)
                TxtUPrice.Text = Math.Round(Val(DataGridViewU.CurrentRow.Cells("UnitSalesPrice").Value), 3)
                TxtUminPrice.Text = Math.Round(Val(DataGridViewU.CurrentRow.Cells("UnitMinSalesPrice").Value), 3)
                TxtUWohPrice.Text = Math.Round(Val(DataGridViewU.CurrentRow.Cells("UnitWholePrice").Value), 3)

                TxtUAvaragePrice.Text = Math.Round(Val(DataGridViewU.CurrentRow.Cells("UnitPriceAverage").Value), 3)
                TxtUCostSales.Text = Math.Round(Val(DataGridViewU.CurrentRow.Cells("UnitPriceCost").Value), 3)
                TxtUBarcode.Text = DataGridViewU.CurrentRow.Cells("UnitBarcode").Value
                ChKDefu.Checked = DataGridViewU.CurrentRow.Cells("UnitDefaut").Value
                ' Recalculates the unit percentages from the values just loaded, so it must run
                ' after the boxes are filled.
                GetPercentUnit()
            End If
        Catch ex As Exception

        End Try


    End Sub


End Class
