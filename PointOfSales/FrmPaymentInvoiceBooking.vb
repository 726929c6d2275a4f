' Lets the user split an invoice's net amount between cash and a card or bank payment, work out
' the card commission, and show what is still owed or what is overpaid. The caller sets NetInvP,
' AccFIDP and InvoiceNoP before the form loads. Load fills the lists and, for an existing invoice,
' reloads the saved split. Every edit to either amount recalculates the remainder through
' PaymnetAmount. OK runs ShowComm and then Validations before writing the result into ObIn and
' closing, while Escape and Undo set Undo to "1" instead. BtnVis charges a card terminal and, on
' approval, reuses the OK path.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmPaymentInvoiceBooking

    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim ObP(2) As Object
    ''' <summary>
    ''' Set by ShowComm when the commission query throws; BtnOk_Click reads it so the dialog cannot
    ''' close with a commission that was never calculated.
    ''' </summary>
    Dim CommLookupFailed As Boolean = False
    ''' <summary>
    ''' Inputs from the caller: the net amount as text (Val turns an empty value into 0), the
    ''' customer account code that Validations checks and ObIn(2) returns, and the invoice code,
    ''' where an empty code means a new payment.
    ''' </summary>
    Public NetInvP As String = "" : Public AccFIDP As String = "" : Public InvoiceNoP As String = ""

    Private Sub FrmPaymentInvoiceBooking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SetThisFormPermissions counts the entries loaded here, so this fill decides whether a
        ' bank amount can be typed at all.
        Clsmain.FILLCOMBOBOX10("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", "1", ListFund)
        ' Only these two language codes load the card types, so any other value of currentLanguage
        ' leaves ListTypeCard empty.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOXORDERBY6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "10", ListTypeCard)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOXORDERBY6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "10", ListTypeCard)
        End If
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        SetThisFormPermissions()

        TxtNet.Text = Val(NetInvP)

        ' Setting these boxes raises their TextChanged handlers, which run PaymnetAmount, so the
        ' remainder starts out equal to the net amount on a new invoice.
        If ((InvoiceNoP.ToString <> "")) Then
            ShowInvoicePayment()
        Else
            TxtAmountCash.Text = Val(0)
            TxtAmoutBank.Text = Val(0)
            TxtCommAmount.Text = Val(0)
        End If

    End Sub
    Private Sub SetThisFormPermissions()

        ' With no fund to book against, the bank amount stays disabled and BtnOk_Click later sends
        ' fund 0.
        If Val(ListFund.Items.Count) > 0 Then
            TxtAmoutBank.Enabled = True
        Else
            TxtAmoutBank.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Reads the first saved payment row for this branch, financial period and invoice, limited to
    ''' FrmValue 4, and restores the amounts (rounded to two places), notes, card type and fund.
    ''' When no row exists, the whole net amount is defaulted to cash. Errors are shown in a message
    ''' box.
    ''' </summary>
    Public Sub ShowInvoicePayment()
        Try
            Using ConnectionString As SqlConnection = New SqlConnection
            ConnectionString.ConnectionString = SqlConstring
            Dim ComandString As SqlCommand = New SqlCommand
            ComandString.Connection = ConnectionString
            ConnectionString.Open()

            ComandString.CommandText = "Select * from AllInvoicesDetailsPayment where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceCode=@InvoiceCode and FrmValue=4"
            ComandString.Parameters.AddWithValue("@BranchID", BranchID)
            ComandString.Parameters.AddWithValue("@FinancialID", FinancialID)
            ComandString.Parameters.AddWithValue("@InvoiceCode", InvoiceNoP)
            Dim ReadCommand As SqlDataReader = ComandString.ExecuteReader

            If (ReadCommand.Read) Then

                TxtAmoutBank.Text = Math.Round(Val(ReadCommand("AmountVBank").ToString), 2)
                TxtAmountCash.Text = Math.Round(Val(ReadCommand("AmountCash").ToString), 2)
                TxtCommAmount.Text = Math.Round(Val(ReadCommand("ComissCard").ToString), 2)
                TxtCashNotes.Text = (ReadCommand("AmountCashNote").ToString)
                TxtVisaNote.Text = ReadCommand("AmountVBankNote").ToString
                ' CInt(Val(...)) turns an empty or null column into 0 rather than throwing.
                ListTypeCard.SelectedValue = CInt(Val(ReadCommand("BankCardTypeID").ToString))
                ListFund.SelectedValue = CInt(Val(ReadCommand("AccCheckID").ToString))
                ' Runs once all fields are restored, so the remainder reflects the saved cash and
                ' bank amounts together.
                PaymnetAmount()
            Else
                TxtAmountCash.Text = Val(NetInvP)
                TxtAmoutBank.Text = Val(0)
                TxtCommAmount.Text = Val(0)
            End If
            ComandString.Dispose()
            ReadCommand.Close()
            ConnectionString.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Sub
    ''' <summary>
    ''' Accepts only digits, the decimal point and backspace; every other key, including code 37, is
    ''' swallowed. Repeated points still get through, and Val reads only up to the first invalid
    ''' character, so "1.2.3" counts as 1.2.
    ''' </summary>
    Private Sub TxtCash_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAmoutBank.KeyPress, TxtAmountCash.KeyPress
        Try
            If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
                'ok
            ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
                'ok
            ElseIf Asc(e.KeyChar) = 37 Then
                e.Handled = True
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter moves from the cash box to the bank box with its text selected, ready to be
    ''' overwritten.
    ''' </summary>
    Private Sub TxtAmountCash_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAmountCash.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtAmoutBank.Focus()
                TxtAmoutBank.SelectAll()
        End Select
    End Sub

    Private Sub TxtAmoutBank_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAmoutBank.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnOk.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Caps the bank amount at the net total; for example, net 100 and bank 150 becomes 100. A bank
    ''' amount of zero or less also clears the commission.
    ''' </summary>
    Private Sub TxtAmoutBank_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmoutBank.Leave
        Try

            If Val(TxtAmoutBank.Text) > Val(TxtNet.Text) Then
                TxtAmoutBank.Text = Math.Round(Val(TxtNet.Text), 2)
            End If

            If Val(TxtAmoutBank.Text) <= 0 Then
                TxtCommAmount.Text = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtAmountCash_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmountCash.TextChanged
        PaymnetAmount()
    End Sub
    ''' <summary>
    ''' Fund and card type only matter for a positive bank amount, so they are enabled only then.
    ''' </summary>
    Private Sub TxtAmoutBank_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmoutBank.TextChanged
        PaymnetAmount()

        If Val(TxtAmoutBank.Text) > 0 Then
            ListFund.Enabled = True
            ListTypeCard.Enabled = True
        Else
            ListFund.Enabled = False
            ListTypeCard.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Looks up the commission row for the selected card type, branch and fund. Comiss is a
    ''' percentage, and ToAmount caps the amount it applies to. With ToAmount 500 and Comiss 1.5, a
    ''' bank amount of 300 gives 4.5 and a bank amount of 800 gives 500 × 1.5 × 0.01 = 7.5. With no
    ''' matching row both values stay "0", so the commission is 0.
    ''' </summary>
    Public Sub ShowComm()
        Try
            CommLookupFailed = False
            If Val(TxtAmoutBank.Text) <= 0 Then
                TxtCommAmount.Text = 0
                Exit Sub
            End If

            Dim MoneyM As String = "0"
            Dim PerValue As String = "0"
            Dim ConnectionString As SqlConnection = New SqlConnection
            ConnectionString.ConnectionString = SqlConstring
            Dim ComandString As SqlCommand = New SqlCommand
            ComandString.Connection = ConnectionString
            ConnectionString.Open()
            ComandString.CommandText = "Select * from ComissionBank where TypeCash =@TypeCash and BranchID=@BranchID and FundID=@FundID"
            ComandString.Parameters.AddWithValue("@TypeCash", ListTypeCard.SelectedValue)
            ComandString.Parameters.AddWithValue("@BranchID", BranchID)
            ComandString.Parameters.AddWithValue("@FundID", ListFund.SelectedValue)

            Dim ReadCommand As SqlDataReader = ComandString.ExecuteReader
            If (ReadCommand.Read) Then
                MoneyM = Math.Round(Val(ReadCommand("ToAmount").ToString), 2)
                PerValue = Math.Round(Val(ReadCommand("Comiss").ToString), 2)
            End If
            ComandString.Dispose()
            ReadCommand.Close()
            ConnectionString.Close()

            If Val(TxtAmoutBank.Text) <= Val(MoneyM) Then
                TxtCommAmount.Text = Math.Round(Val(TxtAmoutBank.Text) * Val(PerValue) * 0.01, 2)
            Else
                TxtCommAmount.Text = Math.Round(Val(MoneyM) * Val(PerValue) * 0.01, 2)
            End If

        Catch ex As Exception
            CommLookupFailed = True
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Sub
    ''' <summary>
    ''' Escape behaves like BtnUndo: it sets Undo to "1" and closes without filling ObIn.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Undo = "1"
            Me.Close()
        End If
    End Function
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Undo = "1"
        Me.Close()
    End Sub
    ''' <summary>
    ''' Cash is only accepted when the customer's account row has a MAccID other than "0". A
    ''' negative bank amount, which can only come from loaded data because typing is filtered, fails
    ''' with focus returned to the bank box.
    ''' </summary>
    Function Validations() As Boolean

        Validations = True

        If (Val(TxtAmountCash.Text) <> 0) Then
            If (Clsmain.GetEnter8("MainData", "MAccID", "MDCode", AccFIDP, "MFrmValue", 0, "MBranchID", BranchID) = "0") Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("AccCashSalesN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If

        End If

        If (Val(TxtAmoutBank.Text) < 0) Then
            TxtAmoutBank.Focus()
            TxtAmoutBank.SelectAll()
            Validations = False
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' ShowComm runs first so the commission matches the current bank amount, card type and fund.
    ''' The form closes only if that lookup succeeded and validation passed; otherwise it stays open
    ''' for correction.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ShowComm()
        If (Not CommLookupFailed AndAlso Validations()) Then

            ObIn(0) = Val(TxtAmountCash.Text)  ' Cash Value 
            ObIn(1) = Val(TxtAmoutBank.Text) ' VIsa valu
            ObIn(2) = AccFIDP ' Account Customer 
            If (Val(ListFund.Items.Count) = 0) Then
                ObIn(3) = 0 ' Fund id
            Else
                ObIn(3) = ListFund.SelectedValue  'Fund device id
            End If
            ' ObIn(4) and ObIn(8) both hold cash plus bank; the commission is returned separately
            ' in ObIn(10).
            ObIn(4) = Val(TxtAmoutBank.Text) + Val(TxtAmountCash.Text)  'PaymentAmount     
            ObIn(5) = 0 ' Will Pay
            ObIn(6) = 0 ' K.net
            ' The payment type is the MDCode of the MainData row whose MNotes is "2" for this
            ' branch.
            ObIn(7) = Clsmain.GetEnter8("MainData", "MDCode", "MNotes", "2", "MFrmValue", 0, "MBranchID", BranchID) ' TypePayment 
            ObIn(8) = Val(TxtAmoutBank.Text) + Val(TxtAmountCash.Text) 'Total Payment
            ' TxtRemain holds only the magnitude of the difference, so an overpayment and an
            ' underpayment of the same size give the same value here.
            ObIn(9) = Val(TxtRemain.Text) ' Remain
            ObIn(10) = Val(TxtCommAmount.Text) ' comm
            ObIn(11) = 0
            ObIn(12) = TxtCashNotes.Text ' NoteCash
            ObIn(13) = TxtVisaNote.Text ' NoteCard
            ObIn(14) = ""
            ObIn(15) = ""
            ObIn(16) = 0 ' certnote
            ObIn(17) = 0 ' certType
            ObIn(18) = Val((ListTypeCard.SelectedValue)) 'Visa type  
            ObIn(19) = 0 ' K type
            ObIn(20) = 0 ' K number 
            Me.Close()

        End If
    End Sub
    ''' <summary>
    ''' Remainder = net − bank − cash, rounded to two places. For example, net 100, cash 60 and bank
    ''' 50 gives −10: the box turns yellow, shows 10 and uses the RemainByCustomer label. A positive
    ''' remainder turns it pink, and zero turns it white.
    ''' </summary>
    Public Sub PaymnetAmount()
        Try

            TxtRemain.Text = Math.Round((Val(TxtNet.Text) - Val(TxtAmoutBank.Text) - Val(TxtAmountCash.Text)), 2)
            If Val(TxtRemain.Text) > 0 Then
                TxtRemain.BackColor = Color.LightPink
                Label4.Text = Clsmain.GetMsg("RemainCustomer")
            ElseIf Val(TxtRemain.Text) < 0 Then
                TxtRemain.BackColor = Color.Yellow
                TxtRemain.Text = Math.Abs(Val(TxtRemain.Text))
                Label4.Text = Clsmain.GetMsg("RemainByCustomer")
            Else
                TxtRemain.BackColor = Color.White
                Label4.Text = Clsmain.GetMsg("RemainCustomer")
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Focuses the first enabled amount box, falling back to OK when neither can be edited.
    ''' </summary>
    Private Sub FrmPaymentInvoiceBooking_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If (TxtAmountCash.Enabled) Then
            TxtAmountCash.Focus()
        ElseIf (TxtAmoutBank.Enabled) Then
            TxtAmoutBank.Focus()
            TxtAmoutBank.SelectAll()
        Else
            BtnOk.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Switches the keyboard layout to the interface language while a note box has focus.
    ''' </summary>
    Private Sub TxtCashNotes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashNotes.GotFocus, TxtVisaNote.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    Private Sub TxtVisaNote_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtVisaNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnOk.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter skips the card note and goes straight to OK when there is no bank amount.
    ''' </summary>
    Private Sub ListFund_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtAmoutBank.Text) > 0 Then
                    TxtVisaNote.Focus()
                    TxtVisaNote.SelectAll()
                Else
                    BtnOk.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter goes to the fund list only when there is more than one fund to choose from and a bank
    ''' amount is set; otherwise it goes to the card note or to OK.
    ''' </summary>
    Private Sub ListTypeCard_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListTypeCard.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(ListFund.Items.Count) > 1 Then
                    If Val(TxtAmoutBank.Text) > 0 Then
                        ListFund.Focus()
                    Else
                        BtnOk.Focus()
                    End If
                Else
                    If Val(TxtAmoutBank.Text) > 0 Then
                        TxtVisaNote.Focus()
                        TxtVisaNote.SelectAll()
                    Else
                        BtnOk.Focus()
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Charges the bank amount on a card terminal. It does nothing when the amount is zero or when
    ''' the registry holds neither a terminal type nor a port, and it proceeds only if
    ''' CheckExistance returns 0 for the port.
    ''' </summary>
    Private Sub BtnVis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVis.Click
        Try
            If Val(TxtAmoutBank.Text) = 0 Then
                Exit Sub
            End If

            Dim ComPort As String = Clsmain.GetRegValue(Clsmain.GetApplicationName(), ("PortSpan"))
            Dim TypeSpan As String = Val(Clsmain.GetRegValue(Clsmain.GetApplicationName(), ("TypeSpan")))

            If (TypeSpan = "0" And ComPort = "") Then
                Exit Sub
            End If

            Dim staff As New SpanapiWrapper.SpanInteg

            If (staff.CheckExistance(ComPort) = 0) Then


                ' The amount is sent in hundredths; for example, 12.5 is sent as 1250.
                Dim TotalAmount As String = Val(TxtAmoutBank.Text) * 100
                Dim sb As New System.Text.StringBuilder(20480)

                Dim nomessages As Long
                Dim result As Long

                result = staff.PerformMadaEcrTrxWithCom(ComPort, "SALE", "  ", TotalAmount, "", sb, nomessages)

                Dim doc = System.Xml.Linq.XDocument.Parse(sb.ToString())
                ' Acts only when the terminal's XML reply says APPROVED and the call itself
                ' returned 0. The card scheme ID picks the matching ListTypeCard value, an
                ' unmapped scheme leaves the current selection, and the OK path then computes the
                ' commission and closes.
                If (doc.Root.Element("Result").Attribute("English").Value = "APPROVED") Then
                    Dim CardType As String = doc.Root.Element("CardScheme").Attribute("ID").Value
                    If (result = 0) Then

                        If CardType = "VC" Then
                            ListTypeCard.SelectedValue = 2
                        ElseIf CardType = "AX" Then
                            ListTypeCard.SelectedValue = 6
                        ElseIf CardType = "MC" Then
                            ListTypeCard.SelectedValue = 3
                        ElseIf CardType = "P1" Then
                            ListTypeCard.SelectedValue = 1
                        ElseIf CardType = "DM" Then
                            ListTypeCard.SelectedValue = 7
                        ElseIf CardType = "GN" Then
                            ListTypeCard.SelectedValue = 5
                        End If

                        BtnOk_Click(sender, e)
                    End If

                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
End Class
