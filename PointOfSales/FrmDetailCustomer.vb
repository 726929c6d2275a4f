' Collects the customer, vehicle, delivery and waybill details that go with an invoice. It fills
' them either from the stored invoice view or from shared module-level variables, and hands the
' edited values back through those same shared variables when Save is pressed. The caller sets
' InvoiceNo, TSave and BooKNo before showing the form; these choose which invoice row is read and
' which inputs can be edited. Entering a mobile or card number looks the customer up in
' CustomersPoints and fills the other boxes, or proposes the next card number for a new customer.
' On every close, a user with permission 415 gets a new CustomersPoints row for an unknown mobile,
' and the SMS settings read on load decide whether a text follows.
Imports Classes
Imports System.Data.SqlClient
Public Class FrmDetailCustomer
    ''' <summary>
    ''' Used for permission 415, which decides both whether a new customer is saved on closing and
    ''' whether a card number is proposed for an unknown mobile.
    ''' </summary>
    Dim ClsPer As New ClsPermissions
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Read by LoadDisplayExp together with BranchID; when no invoice row matches, the boxes are
    ''' filled from the shared variables instead.
    ''' </summary>
    Public InvoiceNo As String = "0"
    ''' <summary>
    ''' True turns the form into a read-only view: every input is disabled on load.
    ''' </summary>
    Public TSave As Boolean = False
    ''' <summary>
    ''' The value "4" keeps the delivery date and time editable but disables the car list.
    ''' </summary>
    Public BooKNo As String = ""
    ''' <summary>
    ''' Three slots, indexes 0 to 2: (0) the customer-SMS setting, (1) the text to send, (2) 1 once
    ''' a settings row has been found, otherwise 0.
    ''' </summary>
    Dim ObP(2) As Object
    ''' <summary>
    ''' Escape closes the form from any control, so FormClosing and its customer save run just as
    ''' they do for the Undo button.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Defaults are set before the query, so a missing row or any swallowed error leaves SMS off
    ''' and the text empty. Slot 0 holds the column as text and is later compared with True, which
    ''' relies on VB converting text such as "True" to Boolean.
    ''' </summary>
    Public Sub ShowDiscountPoint()
        Try
            ObP(0) = False
            ObP(1) = ""
            ObP(2) = 0
            Dim dr As SqlDataReader
            Dim sqlconn As New SqlConnection
            sqlconn.ConnectionString = SqlConstring
            Dim sqlComm As New SqlCommand
            sqlComm.Connection = sqlconn
            sqlconn.Open()
            ' Only the settings row with TypeCardNo 1 and StatsCardNo 0 counts; if several match,
            ' only the first one read is used.
            sqlComm.CommandText = "Select SendSMSCusto,LetterPoint from SettingSystem where TypeCardNo =1 and StatsCardNo=0"
            dr = sqlComm.ExecuteReader
            If dr.Read = True Then
                ObP(0) = dr("SendSMSCusto").ToString
                ObP(1) = dr("LetterPoint").ToString
                ObP(2) = 1
            End If
            sqlconn.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every way of closing (Escape, Undo or Save). SAVERECORD itself skips an empty mobile
    ''' or one already stored, so repeated closes do not insert duplicates for the same number.
    ''' </summary>
    Private Sub FrmDetailCustomer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ClsPer.HasPermission(PermissionString, 415) Then
            SAVERECORD()
        End If
    End Sub
    Private Sub FrmDetailCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Settings are read first so that ObP is ready before TxtMobileNo_Leave or SAVERECORD can
        ' use it.
        ShowDiscountPoint()
        If TSave = False Then
            TxtCardNo.Enabled = True
            TxtMobileNo.Enabled = True
            TxtAddressCus.Enabled = True
            TxtCustomerName.Enabled = True
            TxtTaxNo.Enabled = True
            CmbCarName.Enabled = True
            DTDateInc.Enabled = True
            TMInc.Enabled = True
            DTHiri.Enabled = True
            TxtWaybillNo.Enabled = True
            TxtEmialCustomer.Enabled = True
            If BooKNo = "4" Then
                DTDateInc.Enabled = True
                TMInc.Enabled = True
                CmbCarName.Enabled = False
            End If
        Else
            ' Read-only mode: the same eleven inputs are all disabled.
            TxtCardNo.Enabled = False
            TxtMobileNo.Enabled = False
            TxtAddressCus.Enabled = False
            TxtCustomerName.Enabled = False
            TxtTaxNo.Enabled = False
            CmbCarName.Enabled = False
            DTDateInc.Enabled = False
            TMInc.Enabled = False
            DTHiri.Enabled = False
            TxtWaybillNo.Enabled = False
            TxtEmialCustomer.Enabled = False
        End If
        ' The car list must be filled before LoadDisplayExp so that the CarID it assigns can
        ' select a loaded item.
        FillCob()
        LoadDisplayExp()
    End Sub
    Public Sub FillCob()
        Dim DaSet As New DataSet()
        Dim Sql As String
        ' NoID becomes the value, and "TypeCar | PlantNo" is built twice so that the two display
        ' columns show the same text.
        Sql = "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
        Clsmain.filldataset(CmbCarName, DaSet, Sql, "2")
        ' Clears the selection unless some car actually has NoID 0.
        CmbCarName.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Shows the existing details of invoice InvoiceNo (FrmValue 9) for the current branch; the
    ''' email box is filled only in the no-match branch. Any error only resets the car list and
    ''' leaves the boxes as they were.
    ''' </summary>
    Private Sub LoadDisplayExp()
        Try
            Dim DR As SqlDataReader
            Dim sqlconn As New SqlConnection
            Dim sqlComm As SqlCommand
            sqlconn.ConnectionString = SqlConstring
            sqlComm = New SqlCommand
            sqlComm.Connection = sqlconn
            sqlconn.Open()
            sqlComm.CommandText = "Select * from ViewAllInvoice where InvoiceCode=@InvoiceCode and BranchID=@BranchID and FrmValue=9"
            sqlComm.Parameters.AddWithValue("@InvoiceCode", InvoiceNo)
            sqlComm.Parameters.AddWithValue("@BranchID", BranchID)
            DR = sqlComm.ExecuteReader
            If DR.Read = True Then
                TxtCardNo.Text = DR("CardNoCustomer").ToString
                TxtMobileNo.Text = DR("MobileCustomer").ToString
                TxtAddressCus.Text = DR("AddressCustomer").ToString
                TxtCustomerName.Text = DR("CustomerName").ToString
                TxtTaxNo.Text = DR("PCTaxNo").ToString
                ' The raw CarID must equal a NoID loaded by FillCob for a car to appear selected.
                CmbCarName.SelectedValue = DR("CarID")
                DTDateInc.Text = DR("DateDelivery").ToString
                TMInc.Text = DR("TimeDelivery").ToString
                TxtWaybillNo.Text = DR("WaybillNo").ToString

            Else
                ' No stored invoice: the boxes show the values the last Save left in the shared
                ' variables, and the date and time default to now, for example 2024/05/09 and
                ' 14:07.
                TxtCardNo.Text = NewCardNo
                TxtMobileNo.Text = NewMobieCu
                TxtAddressCus.Text = NewAddreCu
                TxtCustomerName.Text = NewCusName
                TxtTaxNo.Text = TaxNoCu
                CmbCarName.SelectedValue = 0
                DTDateInc.Text = Format(Now, "yyyy/MM/dd")
                TMInc.Text = Format(Now, "HH:mm")
                TxtWaybillNo.Text = ""
                TxtEmialCustomer.Text = EmailCust
            End If
            DR.Close()
            sqlconn.Close()
        Catch ex As Exception
            CmbCarName.SelectedValue = 0
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the name and address boxes; it switches the keyboard layout to match the interface
    ''' language, and any other language value leaves the layout unchanged.
    ''' </summary>
    Private Sub TxtCustomerName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCustomerName.GotFocus, TxtAddressCus.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    Private Sub TxtCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtAddressCus.Focus()
        End Select
    End Sub

    Private Sub TxtMobileNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMobileNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' The trimmed length must be 0, 10 or 12. A 10-character entry clears the other
                ' customer boxes and moves on, while an 11-character entry keeps the focus here.
                ' Moving the focus fires TxtMobileNo_Leave, which looks the number up and fills
                ' the cleared boxes again.
                If Len(TxtMobileNo.Text.Trim) = 0 Or Len(TxtMobileNo.Text.Trim) = 10 Or Len(TxtMobileNo.Text.Trim) = 12 Then
                    TxtCustomerName.Text = ""
                    TxtAddressCus.Text = ""
                    TxtCardNo.Text = ""
                    TxtTaxNo.Text = ""
                    If TxtCardNo.Enabled = True Then
                        TxtCardNo.Focus()
                    Else
                        TxtCustomerName.Focus()
                    End If
                Else
                    TxtMobileNo.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' M chooses the search key: "m" searches by the mobile box and "c" by the card box. A match
    ''' fills every customer box; no match may propose a new card number.
    ''' </summary>
    Public Sub DisplayMobileDiscount(ByVal M As String)
        Try
            Dim DR As SqlDataReader
            Dim sqlconn As New SqlConnection
            Dim sqlComm As SqlCommand
            sqlconn.ConnectionString = SqlConstring
            sqlComm = New SqlCommand
            sqlComm.Connection = sqlconn
            sqlconn.Open()
            If M = "m" Then
                sqlComm.CommandText = "Select * from CustomersPoints where PoCustomerMobile=@SearchValue"
                sqlComm.Parameters.AddWithValue("@SearchValue", TxtMobileNo.Text)
            ElseIf M = "c" Then
                sqlComm.CommandText = "Select * from CustomersPoints where PoCustomerCardNo=@SearchValue"
                sqlComm.Parameters.AddWithValue("@SearchValue", TxtCardNo.Text)
            End If
            DR = sqlComm.ExecuteReader
            If DR.Read = True Then
                ' Only PoCustomerType 0 counts as active. Any other type shows a warning and
                ' blanks the customer boxes but leaves the mobile.
                If Val(DR("PoCustomerType")) = 0 Then
                    TxtCardNo.Text = DR("PoCustomerCardNo").ToString
                    TxtAddressCus.Text = DR("PoCustomerAddress").ToString
                    TxtCustomerName.Text = DR("PoCustomerName").ToString
                    TxtMobileNo.Text = DR("PoCustomerMobile").ToString
                    TxtTaxNo.Text = DR("TaxNo").ToString
                    TxtEmialCustomer.Text = DR("PoCustomerEmail").ToString
                    ' A customer who already has a card gets the card box locked, so the card
                    ' number stored with the mobile is not changed here.
                    If Not TxtCardNo.Text = "" Then
                        TxtCardNo.Enabled = False
                    Else
                        TxtCardNo.Enabled = True
                    End If
                    DTHiri.Text = DR("PoDateCreate").ToString


                Else
                    MessageBox.Show(Clsmain.GetMsg("NoActiveCardNo"), Clsmain.GetMsg("HeaderRepN"))
                    TxtCustomerName.Text = ""
                    TxtAddressCus.Text = ""
                    TxtCardNo.Text = ""
                    TxtTaxNo.Text = ""
                    TxtEmialCustomer.Text = ""
                    TxtCustomerName.Focus()
                End If
            Else
                ' Unknown customer: a new card number is proposed only for a mobile search by a
                ' permitted user. A card search with no match leaves the boxes as typed.
                If ClsPer.HasPermission(PermissionString, 415) Then
                    If M = "m" Then
                        ' The largest numeric card number plus one; for example, a maximum of 57
                        ' gives "58".
                        TxtCardNo.Text = Clsmain.MaxAccount("Select max(CAST(PoCustomerCardNo AS  Int)) as D from CustomersPoints") + 1
                        ' A proposal of "0" or "1" is treated as no number and blanked, along with
                        ' the tax number.
                        If TxtCardNo.Text = "0" Or TxtCardNo.Text = "1" Then
                            TxtCardNo.Text = ""
                            TxtTaxNo.Text = ""
                        End If
                    End If
                End If
            End If
            DR.Close()
            sqlconn.Close()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub TxtMobileNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMobileNo.Leave
        ' The untrimmed text must be longer than 9 characters, so short input keeps the focus
        ' here; an empty box may be left.
        If Len(TxtMobileNo.Text) > 9 Then
            DisplayMobileDiscount("m")
            ' The lookup has already run. With SMS on, the trimmed length must also be exactly 10
            ' or 12, so an 11-character entry keeps the focus only when SMS is on.
            If ObP(0) = True Then
                If TxtMobileNo.Text.Trim = "" Or ((Len(TxtMobileNo.Text.Trim) = 10) Or (Len(TxtMobileNo.Text.Trim) = 12)) Then
                Else
                    TxtMobileNo.Focus()
                    Exit Sub
                End If
            End If
        ElseIf TxtMobileNo.Text.Trim <> "" Then
            TxtMobileNo.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub TxtCardNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCardNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                On Error Resume Next
                Select Case e.KeyCode
                    Case Keys.Enter
                        ' An empty card box skips the lookup; the focus moves to the name either
                        ' way.
                        If Not TxtCardNo.Text = "" Then
                            DisplayMobileDiscount("c")
                        End If
                        TxtCustomerName.Focus()
                End Select
        End Select
    End Sub


    ''' <summary>
    ''' Enter moves through the fields in this order: mobile, card or name, address, email, tax
    ''' number, waybill, car if enabled, and then Save.
    ''' </summary>
    Private Sub TxtAddressCus_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAddressCus.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtEmialCustomer.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Inserts the typed customer into CustomersPoints as an active type-0 customer. It does so
    ''' only when the trimmed mobile is non-empty and no row has that mobile yet. The customer
    ''' number is taken from the current maximum before the insert. After a successful insert it
    ''' logs the action under code 96 and, if SMS is on, the internet is reachable and the message
    ''' text is not empty, sends that text to the number checked by CheckMobileCustomer.
    ''' </summary>
    Public Sub SAVERECORD()
        If Not TxtMobileNo.Text.Trim = "" Then
            ' The count comes back as text, so anything other than "0" means the mobile is already
            ' registered.
            If Clsmain.GetCount3("CustomersPoints", "PoCustomerMobile", TxtMobileNo.Text) <> "0" Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If
        Dim strID As String = Clsmain.MaxRecord2("CustomersPoints", "PoCustomerNo")
        Dim sqlconn As New SqlConnection
        sqlconn.ConnectionString = SqlConstring
        sqlconn.Open()
        Dim sqlcomm As New SqlCommand
        sqlcomm.Connection = sqlconn
        sqlcomm.CommandType = CommandType.Text
        Try
            sqlcomm.CommandText = "INSERT INTO [dbo].[CustomersPoints]([PoCustomerNo],[PoCustomerName],[PoCustomerAddress],[PoCustomerEmail],[PoCustomerType],[PoCustomerCardNo],[PoCustomerMobile],[PoCustomerNotes],[PoDateCreate],[PoBranchNo],[TaxNo]) Values (@PoCustomerNo,@PoCustomerName,@PoCustomerAddress,@PoCustomerEmail,@PoCustomerType,@PoCustomerCardNo,@PoCustomerMobile,@PoCustomerNotes,@PoDateCreate,@PoBranchNo,@TaxNo)"
            With sqlcomm
                ' Parameters bind to the SQL by name, but the values below are set by position in
                ' this Add order. Moving an Add line changes which value each index fills.
                .Parameters.Add("@PoCustomerNo", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@PoBranchNo", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@PoCustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                .Parameters.Add("@PoCustomerNotes", SqlDbType.NText).Direction = ParameterDirection.Input
                .Parameters.Add("@PoCustomerCardNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@PoDateCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@PoCustomerMobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@PoCustomerAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
                .Parameters.Add("@PoCustomerEmail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@PoCustomerType", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                .Parameters(0).Value = strID
                .Parameters(1).Value = BranchID
                .Parameters(2).Value = TxtCustomerName.Text
                .Parameters(3).Value = ""
                .Parameters(4).Value = TxtCardNo.Text
                ' The creation date is saved as the text of DTHiri, in whatever format that
                ' control shows.
                .Parameters(5).Value = DTHiri.Text
                .Parameters(6).Value = TxtMobileNo.Text
                .Parameters(7).Value = TxtAddressCus.Text
                .Parameters(8).Value = TxtEmialCustomer.Text
                .Parameters(9).Value = 0
                .Parameters(10).Value = TxtTaxNo.Text
            End With
            Dim NT As Integer
            NT = sqlcomm.ExecuteNonQuery
            ' A positive count means the row was inserted; only then do the log entry and the SMS
            ' happen.
            If NT > 0 Then
                Clsmain.SaveAllTransfer("إضافة عميل قطافي", 96, 0, strID, BranchID)
                If ObP(0) = True Then
                    If Clsmain.ConnectToInternet() = True Then
                        If ObP(1) <> "" Then
                            Clsmain.SendMobile(Clsmain.CheckMobileCustomer(TxtMobileNo.Text), ObP(1), "C")
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' Insert errors are shown to the user, and the command and connection are still
            ' released afterwards.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        sqlcomm.Dispose()
        sqlconn.Close()
    End Sub
    ''' <summary>
    ''' Closes without copying anything to the shared variables, although FormClosing may still save
    ''' the customer.
    ''' </summary>
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Me.Close()
    End Sub
    Private Sub CmbEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCarName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Publishes the edited values through the shared variables, which the caller reads and which
    ''' LoadDisplayExp reloads next time when no invoice is stored. The form then closes, and
    ''' FormClosing runs.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        NewCardNo = TxtCardNo.Text
        NewMobieCu = TxtMobileNo.Text
        NewAddreCu = TxtAddressCus.Text
        NewCusName = TxtCustomerName.Text
        TaxNoCu = TxtTaxNo.Text
        DeriveNo = CmbCarName.SelectedValue
        BooKDate = DTDateInc.Text
        BookTime = TMInc.Text
        WaybillNo = TxtWaybillNo.Text
        EmailCust = TxtEmialCustomer.Text
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter on the focused Save button copies the same fields as the click handler; the two lists
    ''' must be kept identical.
    ''' </summary>
    Private Sub BtnSave_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnSave.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                NewCardNo = TxtCardNo.Text
                NewMobieCu = TxtMobileNo.Text
                NewAddreCu = TxtAddressCus.Text
                NewCusName = TxtCustomerName.Text
                TaxNoCu = TxtTaxNo.Text
                DeriveNo = CmbCarName.SelectedValue
                BooKDate = DTDateInc.Text
                BookTime = TMInc.Text
                WaybillNo = TxtWaybillNo.Text
                EmailCust = TxtEmialCustomer.Text
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Delivery date is followed by delivery time and then Save.
    ''' </summary>
    Private Sub DTDateInc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTDateInc.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TMInc.Focus()
        End Select
    End Sub

    Private Sub TMInc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TMInc.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtTaxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtWaybillNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' From the creation date, Enter goes to the card number if it is editable, otherwise to the
    ''' tax number.
    ''' </summary>
    Private Sub DTHiri_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTHiri.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtCardNo.Enabled = True Then
                    TxtCardNo.Focus()
                Else
                    TxtTaxNo.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The car list is skipped when it is disabled, for read-only views and for BooKNo "4".
    ''' </summary>
    Private Sub TxtWaybillNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtWaybillNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbCarName.Enabled = True Then
                    CmbCarName.Focus()
                Else
                    BtnSave.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtEmialCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtEmialCustomer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTaxNo.Focus()
        End Select
    End Sub

    Private Sub TxtEmialCustomer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtEmialCustomer.TextChanged

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub TxtMobileNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMobileNo.TextChanged

    End Sub
End Class
