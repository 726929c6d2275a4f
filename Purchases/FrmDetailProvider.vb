''' <summary>
''' Shows and edits the supplier details of one purchase invoice. On load the five text boxes are
''' unlocked or locked by TSave, then filled either from the ViewAllInvoice row matching InvoiceNo,
''' BranchID and FrmValue 12, or, when no row matches, from NewCardNo, NewMobiePr, NewAddrePr,
''' TaxNoPr and CustProv. Enter moves focus along mobile, card, name, address, tax number and then
''' the save button. Saving writes the boxes back to those same values before closing, so a caller
''' sets InvoiceNo, CustProv and TSave before showing the form and reads the values afterwards.
''' </summary>
Public Class FrmDetailProvider
    ''' <summary>
    ''' Invoice code sent to the lookup; it stays "0" unless the caller sets it.
    ''' </summary>
    Public InvoiceNo As String = "0"
    Public CustProv As String = ""
    ''' <summary>
    ''' True locks all five boxes on load, though Save still copies their loaded text back.
    ''' </summary>
    Public TSave As Boolean = False

    ''' <summary>
    ''' Escape closes the form; no value is returned, so the result is False for every key.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    Private Sub FrmDetailProvider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TSave = False Then
            TxtCardNo.Enabled = True
            TxtMobileNo.Enabled = True
            TxtAddressCus.Enabled = True
            TxtCustomerName.Enabled = True
            TxtTaxNo.Enabled = True
        Else
            TxtCardNo.Enabled = False
            TxtMobileNo.Enabled = False
            TxtAddressCus.Enabled = False
            TxtCustomerName.Enabled = False
            TxtTaxNo.Enabled = False
        End If
        LoadDisplayExp()
    End Sub
    Private Sub LoadDisplayExp()
        ' Any failure while connecting or reading disables BtnSave and shows the message, so
        ' details that never loaded cannot be saved.
        Try

            Using Sqlconx As New SqlClient.SqlConnection
            Dim Sqlcond As New SqlClient.SqlCommand
            Sqlconx.ConnectionString = SqlConstring
            Sqlcond.Connection = Sqlconx
            Sqlconx.Open()
            Sqlcond.CommandText = "Select * from ViewAllInvoice where InvoiceCode=@InvoiceCode" _
                & " and BranchID=@BranchID and FrmValue=12"
            ' If() sends an empty string instead of Nothing when InvoiceNo is Nothing.
            Sqlcond.Parameters.AddWithValue("@InvoiceCode", If(InvoiceNo, ""))
            Sqlcond.Parameters.AddWithValue("@BranchID", If(BranchID, ""))
            Using readerx As SqlClient.SqlDataReader = Sqlcond.ExecuteReader
            ' Only the first matching row is read; with no match the boxes show the values last
            ' stored by BtnSave_Click, so a second new invoice starts with the previous entries.
            If readerx.Read = True Then
                TxtCardNo.Text = readerx.Item("CardNoCustomer").ToString
                TxtMobileNo.Text = readerx.Item("MobileCustomer").ToString
                TxtAddressCus.Text = readerx.Item("AddressCustomer").ToString
                TxtCustomerName.Text = readerx.Item("CustomerName").ToString
                TxtTaxNo.Text = readerx.Item("PCTaxNo").ToString
            Else
                TxtCardNo.Text = NewCardNo
                TxtMobileNo.Text = NewMobiePr
                TxtAddressCus.Text = NewAddrePr
                TxtCustomerName.Text = CustProv
                TxtTaxNo.Text = TaxNoPr
            End If
            readerx.Close()
            End Using
            Sqlconx.Close()
            End Using
        Catch ex As Exception
            BtnSave.Enabled = False
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TxtCustomerName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCustomerName.GotFocus, TxtAddressCus.GotFocus
        If currentLanguage = "ar-Sa" Then SetKeyboardLanguage("ar-SA") Else If currentLanguage = "en-Us" Then SetKeyboardLanguage("en")
    End Sub

    Private Sub TxtCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter leaves the name box only when it holds more than blanks.
                If TxtCustomerName.Text.Trim <> "" Then
                    TxtAddressCus.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtCustomerName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCustomerName.TextChanged
    End Sub
    Private Sub TxtMobileNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMobileNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Unlike the name box, text of only spaces here still counts as filled.
                If TxtMobileNo.Text <> "" Then
                    TxtCardNo.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtMobileNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMobileNo.Leave
        ' A short entry of up to 9 characters keeps focus here; an empty box may be left.
        ' Otherwise only 10 or more characters let the user leave.
        If Len(TxtMobileNo.Text) <= 9 AndAlso TxtMobileNo.Text.Trim <> "" Then
            ' Len counts spaces, so "123456789" (9 characters) keeps focus, while the same digits
            ' plus a trailing space (10) may leave.
            TxtMobileNo.Focus()
        End If
    End Sub

    Private Sub TxtMobileNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMobileNo.TextChanged

    End Sub
    ''' <summary>
    ''' Enter always moves on to the name, even with an empty card number.
    ''' </summary>
    Private Sub TxtCardNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCardNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtCustomerName.Focus()
        End Select
    End Sub
    Private Sub TxtCardNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCardNo.TextChanged
    End Sub


    Private Sub TxtAddressCus_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAddressCus.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTaxNo.Focus()
        End Select
    End Sub

    Private Sub TxtTaxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter on the tax number ends the chain at the save button.
                BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtTaxNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTaxNo.TextChanged
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        ' Closes without copying the boxes, so the stored values keep whatever they held before.
        Close()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Copies the box contents unchanged, with no check that any box is filled.
        NewCardNo = TxtCardNo.Text
        NewMobiePr = TxtMobileNo.Text
        NewAddrePr = TxtAddressCus.Text
        CustProv = TxtCustomerName.Text
        TaxNoPr = TxtTaxNo.Text
        Close()
    End Sub

    Private Sub TxtAddressCus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAddressCus.TextChanged
    End Sub
End Class
