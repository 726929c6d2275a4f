' Runs the customer form's browse and edit modes and writes customer rows through stored
' procedures. Browse mode (BTNENABLEDTRUE) locks the input controls and enables the action
' buttons. Edit mode (BtnEnableFalse) reverses that, so only Save, Undo and Browse can be used.
' Save runs Validations first, and the shared X flag then picks SAVERECORD for a new record
' (False) or UPDATERECORD for an existing one (True). Both writers send the same 28 parameters,
' write a log entry, and on success return to browse mode and call FillCom. ProcessCmdKey maps
' function keys to the same routines, each gated on whether its button is enabled.
Imports System.Data.SqlClient
Imports Classes.Clsmain
Imports Classes.ClsPer
Imports BasicData.ModBaiscData

Partial Public Class FrmCustomers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the control tree depth-first, recursing into each child before checking its type, so
    ''' text boxes and combo boxes inside panels and group boxes are disabled too. TxtSearch and
    ''' CmbSearch are themselves a TextBox and a ComboBox, so the loop disables them and they are
    ''' switched back on afterwards. The top-level call finishes last, so they always end enabled.
    ''' Panel2 is disabled as a whole.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)

        For Each c As Control In root.Controls
            EnableFalseTextBox(c)
            If TypeOf c Is TextBox Then CType(c, TextBox).Enabled = False
            If TypeOf c Is ComboBox Then CType(c, ComboBox).Enabled = False
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
        Panel2.Enabled = False
    End Sub

    ''' <summary>
    ''' The mirror of EnableFalseTextBox, used for edit mode. Every nested text box and combo box is
    ''' enabled, and so is Panel2. The search controls are set explicitly so that both methods leave
    ''' them in the same state.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableTrueTextBox(c)
            If TypeOf c Is TextBox Then CType(c, TextBox).Enabled = True
            If TypeOf c Is ComboBox Then CType(c, ComboBox).Enabled = True
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
        Panel2.Enabled = True
    End Sub
    ''' <summary>
    ''' Puts the form into browse mode: Save and Undo off, the action buttons and the search list
    ''' on, and the inputs locked. SetThisFormPermissions is called after the buttons are switched
    ''' on, so any button it turns off stays off. If it ran earlier, the lines above would re-enable
    ''' buttons the user has no right to. This runs after a successful save or update and on undo.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnArchive.Enabled = True
        BtnBranchCustomer.Enabled = True
        LisBSearch.Enabled = True
        ' Passing Me locks the inputs of the whole form, except the search controls that
        ' EnableFalseTextBox turns back on.
        EnableFalseTextBox(Me)
        BtnBrowse.Enabled = False
        SetThisFormPermissions()
        ArchiveFiles()
    End Sub
    ''' <summary>
    ''' Puts the form into edit mode, the inverse of BTNENABLEDTRUE. Only Save, Undo and Browse are
    ''' usable, so no other action, including Exit, can start until the edit is saved or undone. The
    ''' search list is locked as well, so the selection cannot change while fields are being edited.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnArchive.Enabled = False
        BtnBranchCustomer.Enabled = False
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
        BtnBrowse.Enabled = True
    End Sub

#Region "SAVEEDIT"

    ''' <summary>
    ''' Single entry point for both the Save button and F5. Nothing is written unless Validations
    ''' returns True. The form-level X flag then chooses the path: False inserts a new customer and
    ''' True updates an existing one. BTNUPDATERECORD sets X to True before entering edit mode.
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

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Fills in the name for the other language when it was left blank, so both name columns get a
    ''' value. Example: with currentLanguage "ar-Sa", an Arabic name filled in and the English name
    ''' blank, the English box receives the Arabic text. With "en-Us" and a blank Arabic name, the
    ''' copy goes the other way. For any other language value nothing is copied.
    ''' </summary>
    Public Sub TestLanguege()
        Dim er1 As Boolean
        ' The comparisons bind before And, so er1 is True only when the language matches and the
        ' trimmed English name is empty.
        er1 = currentLanguage = "ar-Sa" And TxtCustomerNameEng.Text.Trim = ""
        If er1 Then
            TxtCustomerNameEng.Text = TxtCustomerNameArb.Text
        Else
            er1 = currentLanguage = "en-Us" And TxtCustomerNameArb.Text.Trim = ""
            If er1 Then
                TxtCustomerNameArb.Text = TxtCustomerNameEng.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure: it shows a message, focuses the
    ''' offending box and returns False. TestLanguege runs first, so a blank name in the other
    ''' language is already filled before any check reads it. Once every check passes, it also calls
    ''' Clsmain.SaveAcc or UpdateAcc for the account number. A True result therefore means one of
    ''' those calls has already run.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        ' The result starts as True and each failing check leaves through Return False, so
        ' reaching the end means every check passed.
        Validations = True
        ' The customer number is required in both modes, while only the name box of the current
        ' interface language is required.
        If TxtCustomerNo.Text = "" Then MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN")) : TxtCustomerNo.Focus() : Return False

        If currentLanguage = "ar-Sa" Then
            If TxtCustomerNameArb.Text = "" Then MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN")) : TxtCustomerNameArb.Focus() : Return False
        ElseIf currentLanguage = "en-Us" Then
            If TxtCustomerNameEng.Text = "" Then MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN")) : TxtCustomerNameEng.Focus() : Return False
        End If

        ' The literal "0" is rejected just like an empty box, so the later account steps always
        ' receive a real account number.
        If TxtAccountNo.Text = "" Or TxtAccountNo.Text = "0" Then MessageBox.Show(Clsmain.GetMsg("TxtAccountNoN"), Clsmain.GetMsg("HeaderRepN")) : TxtAccountNo.Focus() : Return False

        ' This lookup runs only when inserting (X False). A result of "0" passes; any other result
        ' shows the NoFoundN message and refuses the save.
        If X = False Then
            If Clsmain.GetCount7("ProviderCustomers", "ProviderCustomerCode", TxtCustomerNo.Text, "FrmValueCust", "0", "BranchID", BranchID) = "0" Then
            Else : MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN")) : TxtCustomerNo.Focus() : Return False : End If
        End If
        ' The name is checked only on the column for the current language. The customer code is
        ' passed along with the name, the branch and the FrmValueCust filter, and as elsewhere
        ' only a result of "0" passes.
        If currentLanguage = "ar-Sa" Then
            If Clsmain.GetCountNot9("ProviderCustomers", "PCName", TxtCustomerNameArb.Text, "BranchID", BranchID, "FrmValueCust", "0", "ProviderCustomerCode", TxtCustomerNo.Text) = "0" Then
            Else : MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN")) : TxtCustomerNameArb.Focus() : Return False : End If

        ElseIf currentLanguage = "en-Us" Then

            If Clsmain.GetCountNot9("ProviderCustomers", "PCNameEng", TxtCustomerNameEng.Text, "BranchID", BranchID, "FrmValueCust", "0", "ProviderCustomerCode", TxtCustomerNo.Text) = "0" Then
            Else : MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN")) : TxtCustomerNameEng.Focus() : Return False : End If
        End If

        ' Same account-number lookup as the block below, with the filters passed in a different
        ' order. On a clash the focus goes to the Arabic name box rather than the account box.
        If TxtAccountNo.Text <> "" Then
            If TxtAccountNo.Text <> "0" Then
                If Clsmain.GetCountNot9("ProviderCustomers", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "0", "ProviderCustomerCode", TxtCustomerNo.Text) = "0" Then
                Else : MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN")) : TxtCustomerNameArb.Focus() : Return False : End If
            End If
        End If

        ' This final step is reached only with a non-empty account number other than "0", because
        ' the earlier account check has already returned otherwise. When the lookup returns "0", a
        ' new customer gets SaveAcc and an edited one gets UpdateAcc, called with the account
        ' number, both names and the tax number. These calls run before SAVERECORD or UPDATERECORD
        ' writes the customer row.
        If TxtAccountNo.Text <> "0" Then
            If TxtAccountNo.Text.ToString <> "" Then
                If Clsmain.GetCountNot9("ProviderCustomers", "AccID", TxtAccountNo.Text, "FrmValueCust", "0", "BranchID", BranchID, "ProviderCustomerCode", TxtCustomerNo.Text) = "0" Then
                    If X = False Then
                        ' The parent number passed to SaveAcc comes from MaxAccount. MaxAccount is
                        ' given a query that reads MainAccountNo from TreeAccount for the AccID of
                        ' one existing customer in this branch with FrmValueCust 0.
                        Clsmain.SaveAcc(TxtAccountNo.Text, TxtCustomerNameArb.Text, Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID as Max from ProviderCustomers where FrmValueCust =0 and BranchID=" & BranchID & ")"), True, TxtTaxNo.Text, TxtCustomerNameEng.Text, 0, 0)
                    Else
                        Clsmain.UpdateAcc(TxtAccountNo.Text, TxtCustomerNameArb.Text, TxtTaxNo.Text, TxtCustomerNameEng.Text)
                    End If
                Else : MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN")) : TxtCustomerNameArb.Focus() : Return False : End If
            End If
        End If
    End Function

#Region "SAVE"
    ''' <summary>
    ''' Reads every value straight from the form controls, so Validations and TestLanguege must
    ''' already have run; BTNSAVEANDUPDATERECORD keeps that order.
    ''' </summary>
    Sub SAVERECORD()
        Dim mycon As New SqlConnection
        Dim mycmd As SqlCommand
        mycon.ConnectionString = SqlConstring
        mycon.Open()

        mycmd = New SqlCommand
        mycmd.Connection = mycon
        mycmd.CommandType = CommandType.StoredProcedure

        Dim Cnt As Integer

        ' Errors from the procedure or the log are caught and shown. The connection is still
        ' closed below. Open is outside the Try, so a connection failure reaches the caller.
        Try
            mycmd.CommandText = "Insert_Customers"

            ' Parameters are added in a fixed order and then filled by position below, so index 0
            ' is @ProviderCustomerID and index 27 is @IdnitityNo. Inserting or reordering an Add
            ' here shifts every later index and sends values to the wrong parameter.
            mycmd.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@ProviderCustomerCode", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@DiscountPriceType", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@DiscountPriceValue", SqlDbType.Float).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@FrmValueCust", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Notes1", SqlDbType.NText).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Notes2", SqlDbType.NText).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@BarcodeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@PCType", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Taxable", SqlDbType.Bit).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@PCNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@IdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input


            ' Text is assigned to Int parameters, and the provider converts it when the command
            ' executes. Text that does not convert makes ExecuteNonQuery throw, and the Catch
            ' shows the error.
            mycmd.Parameters(0).Value = TxtCustomerID.Text
            mycmd.Parameters(1).Value = TxtCustomerNo.Text
            mycmd.Parameters(2).Value = BranchID
            mycmd.Parameters(3).Value = TxtCustomerNameArb.Text
            mycmd.Parameters(4).Value = TxtCustomerContactArb.Text
            mycmd.Parameters(5).Value = TxtPhone.Text
            mycmd.Parameters(6).Value = TxtFax.Text
            mycmd.Parameters(7).Value = TxtMobile.Text
            mycmd.Parameters(8).Value = TxtCustomerAddressArb.Text
            ' An empty city box sends NULL rather than whatever SelectedValue holds; the country
            ' follows the same rule below.
            If CmbCity.Text = "" Then
                mycmd.Parameters(9).Value = DBNull.Value
            Else
                mycmd.Parameters(9).Value = CmbCity.SelectedValue
            End If
            mycmd.Parameters(10).Value = TxtPOBox.Text
            mycmd.Parameters(11).Value = TxtZip.Text
            mycmd.Parameters(12).Value = TxtEmail.Text
            mycmd.Parameters(13).Value = TxtAccountNo.Text

            ' The price type is stored as the combo's position, not as a bound value, so
            ' reordering the items in CmbPrice changes what stored numbers mean. The same holds
            ' for CmbType at index 24.
            mycmd.Parameters(14).Value = CmbPrice.SelectedIndex
            ' Val reads the leading number and ignores the rest, so "12.5%" becomes 12.5 and an
            ' empty box becomes 0 instead of failing.
            mycmd.Parameters(15).Value = Val(TxtDiscountCash.Text)
            ' FrmValueCust is 0 in both writers, which matches the FrmValueCust 0 filter used by
            ' every lookup in Validations.
            mycmd.Parameters(16).Value = 0
            If CmbCountry.Text = "" Then
                mycmd.Parameters(17).Value = DBNull.Value
            Else
                mycmd.Parameters(17).Value = CmbCountry.SelectedValue
            End If

            ' A blank salesman sends 0, whereas a blank city or country sends NULL.
            If CmbNameSalesman.Text.Trim <> "" Then
                mycmd.Parameters(18).Value = CmbNameSalesman.SelectedValue
            Else
                mycmd.Parameters(18).Value = 0
            End If
            mycmd.Parameters(19).Value = CmbCustomerGroup.SelectedValue
            mycmd.Parameters(20).Value = TxtNotes.Text
            ' @Notes2 is given an empty string in both writers.
            mycmd.Parameters(21).Value = ""
            mycmd.Parameters(22).Value = Val(TxtBarcodeNo.Text)
            mycmd.Parameters(23).Value = TxtTaxNo.Text
            mycmd.Parameters(24).Value = CmbType.SelectedIndex
            mycmd.Parameters(25).Value = ChAddTax.Checked
            mycmd.Parameters(26).Value = TxtCustomerNameEng.Text
            mycmd.Parameters(27).Value = TxtIdnitityNo.Text


            ' ExecuteNonQuery returns the rows the procedure reports as affected. If the procedure
            ' suppresses row counts the value is -1, and the form then stays in edit mode.
            Cnt = mycmd.ExecuteNonQuery()
            ' The log entry is written before Cnt is checked, so it is recorded even when no row
            ' was inserted. The third argument is 0 here and 1 in UPDATERECORD.
            Clsmain.SaveAllTransfer("إضافة عميل", 12, 0, TxtCustomerNo.Text, BranchID)

            ' On success the number box is locked, the form returns to browse mode and FillCom
            ' runs. With zero rows the form stays in edit mode with the entered data.
            If Cnt > 0 Then
                TxtCustomerNo.ReadOnly = True : BTNENABLEDTRUE()
                Call FillCom()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        mycmd.Dispose()
        mycon.Close()
    End Sub
#End Region

#Region "UPDATE"
    ''' <summary>
    ''' Uses the same parameter list, order and value rules as SAVERECORD, sent to Update_Customers.
    ''' A change to one list must be made in both, because values are set by position.
    ''' </summary>
    Public Sub UPDATERECORD()
        Dim mycon As New SqlConnection
        Dim mycmd As SqlCommand
        mycon.ConnectionString = SqlConstring
        mycon.Open()

        mycmd = New SqlCommand
        mycmd.Connection = mycon
        mycmd.CommandType = CommandType.StoredProcedure

        Dim Cnt As Integer, index As Integer
        Try
            mycmd.CommandText = "Update_Customers"

            mycmd.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@ProviderCustomerCode", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@DiscountPriceType", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@DiscountPriceValue", SqlDbType.Float).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@FrmValueCust", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Notes1", SqlDbType.NText).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Notes2", SqlDbType.NText).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@BarcodeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@PCType", SqlDbType.Int).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@Taxable", SqlDbType.Bit).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@PCNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            mycmd.Parameters.Add("@IdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            mycmd.Parameters(0).Value = TxtCustomerID.Text
            mycmd.Parameters(1).Value = TxtCustomerNo.Text
            mycmd.Parameters(2).Value = BranchID
            mycmd.Parameters(3).Value = TxtCustomerNameArb.Text
            mycmd.Parameters(4).Value = TxtCustomerContactArb.Text
            mycmd.Parameters(5).Value = TxtPhone.Text
            mycmd.Parameters(6).Value = TxtFax.Text
            mycmd.Parameters(7).Value = TxtMobile.Text
            mycmd.Parameters(8).Value = TxtCustomerAddressArb.Text
            If CmbCity.Text = "" Then
                mycmd.Parameters(9).Value = DBNull.Value
            Else
                mycmd.Parameters(9).Value = CmbCity.SelectedValue
            End If
            mycmd.Parameters(10).Value = TxtPOBox.Text
            mycmd.Parameters(11).Value = TxtZip.Text
            mycmd.Parameters(12).Value = TxtEmail.Text
            mycmd.Parameters(13).Value = TxtAccountNo.Text

            mycmd.Parameters(14).Value = CmbPrice.SelectedIndex
            mycmd.Parameters(15).Value = Val(TxtDiscountCash.Text)
            mycmd.Parameters(16).Value = 0
            If CmbCountry.Text = "" Then
                mycmd.Parameters(17).Value = DBNull.Value
            Else
                mycmd.Parameters(17).Value = CmbCountry.SelectedValue
            End If

            If CmbNameSalesman.Text.Trim <> "" Then
                mycmd.Parameters(18).Value = CmbNameSalesman.SelectedValue
            Else
                mycmd.Parameters(18).Value = 0
            End If
            mycmd.Parameters(19).Value = CmbCustomerGroup.SelectedValue
            mycmd.Parameters(20).Value = TxtNotes.Text
            mycmd.Parameters(21).Value = ""
            mycmd.Parameters(22).Value = Val(TxtBarcodeNo.Text)
            mycmd.Parameters(23).Value = TxtTaxNo.Text
            mycmd.Parameters(24).Value = CmbType.SelectedIndex
            mycmd.Parameters(25).Value = ChAddTax.Checked
            mycmd.Parameters(26).Value = TxtCustomerNameEng.Text
            mycmd.Parameters(27).Value = TxtIdnitityNo.Text


            Cnt = mycmd.ExecuteNonQuery()

            ' Same log call as in SAVERECORD, with 1 as the third argument, and it is also written
            ' before the row count is checked.
            Clsmain.SaveAllTransfer("تعديل عميل", 12, 1, TxtCustomerNo.Text, BranchID)

            If Cnt > 0 Then
                ' The list position is read before FillCom refills the list and written back
                ' afterwards. The edited customer stays selected only if the refill keeps its
                ' entry at the same position.
                TxtCustomerNo.ReadOnly = True : BTNENABLEDTRUE() : index = LisBSearch.SelectedIndex
                FillCom() : LisBSearch.SelectedIndex = index

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        mycmd.Dispose()
        mycon.Close()
    End Sub
#End Region

    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Starts editing the customer on screen, and an empty customer number refuses the edit.
    ''' Without the LISTEditMainDatas permission the user must pass FrmConfimPasswordPIN, and a P of
    ''' 0 after the dialog closes cancels. Only then is X set to True, so the next save goes to
    ''' UPDATERECORD.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtCustomerNo.Text = "" Then MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN")) : Exit Sub
        If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
            Dim aa As New Classes.FrmConfimPasswordPIN : aa.ShowDialog()
            If aa.P = 0 Then Exit Sub
        End If
        X = True

        BtnEnableFalse()
    End Sub

#End Region

#Region "UNDO"
    Private Sub BtnUndo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Abandons the edit. The form first returns to browse mode, and then ShowBranches is called
    ''' with the search list's selected value, which edit mode kept fixed by locking the list.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtCustomerNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
#End Region

#Region "BtnExit"
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
#End Region

#Region "DELETE"

    Private Sub BtnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Handles shortcut keys for the whole form. Each function key runs its routine only when the
    ''' matching button is enabled, so the keys follow the same mode and permission state as the
    ''' buttons. For example, F8 does nothing in edit mode because BtnEnableFalse turned BtnDelete
    ''' off.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Enter is sent on as Tab, so it moves focus to the next control. No value is ever
        ' assigned to the function, so it returns False and every key still goes on to the focused
        ' control.
        If keyData = Keys.Return Then SendKeys.Send("{TAB}")
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then DELETEDRECORD()
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then BTNPRINTED()
        End If

        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then BTNADDRECORD()
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then BTNUNDORECORD()
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then BTNUPDATERECORD()
        End If

        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then BTNSAVEANDUPDATERECORD()
        End If
        If keyData = Keys.F11 Then
            If BtnArchive.Enabled = True Then BTNARCHIVERECORED()
        End If
        ' Escape closes the form only when Exit is enabled, so an open edit blocks it just as it
        ' blocks the Exit button.
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then Me.Close()
        End If


    End Function
#End Region

End Class
