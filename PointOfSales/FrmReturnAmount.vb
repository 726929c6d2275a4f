' Settles a pending cash return on an invoice. Typing a number and leaving the box checks two
' tables so that a number already used is refused. Otherwise the matching invoice with
' TypeReturn=1 is loaded and the save button is enabled. Saving sets that invoice to TypeReturn=0
' with the current date, time, cashier, user and salesman. It then runs optional posting, logs a
' transfer, may print a Crystal receipt and closes the form. GetSetting runs on Load and fills
' CalnderID and PrintAuto, which ClosePaymentInvoice needs later, so Load must come before any
' save.
Imports System.Data.SqlClient
Imports Reports
Imports CrystalDecisions.CrystalReports.Engine
Imports SpanapiWrapper
Imports CrystalDecisions.Shared
Imports Classes
Public Class FrmReturnAmount
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the numeric ChSelectPrint setting as text, for example "0" or "1"; ClosePaymentInvoice
    ''' prints only when it compares equal to True.
    ''' </summary>
    Dim PrintAuto As String = ""
    ''' <summary>
    ''' Shared by BTNPRINTED for loading and printing, and disposed only when the form closes.
    ''' </summary>
    Dim Report As New ReportDocument
    ''' <summary>
    ''' Escape closes the form whichever control has focus.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Lets through only digits, Enter (13), Backspace (8) and the null character; every other key
    ''' is swallowed so the return number stays numeric.
    ''' </summary>
    Private Sub TxtMobileNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtReturnNo.KeyPress
        If (Asc(e.KeyChar) <> 13) AndAlso (Asc(e.KeyChar) <> 0) AndAlso (Asc(e.KeyChar) <> 8) AndAlso (Not IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter moves on to TxtID only once a number has been typed; with an empty box focus stays
    ''' put.
    ''' </summary>
    Private Sub TxtReturnNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtReturnNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtReturnNo.Text = "" Then
                    TxtReturnNo.Focus()
                Else
                    TxtID.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Val of an empty or zero entry is 0, so it clears the form. Otherwise the number is refused
    ''' if a payment detail row already carries it as RetunChangeID, or if the invoice already has
    ''' TypeReturn=0. The message shows the found invoice ID, for example 230.
    ''' </summary>
    Private Sub TxtReturnNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtReturnNo.Leave
        If Val(TxtReturnNo.Text.Trim) <> "0" Then
            Dim ResultNo As String = Clsmain.MaxAccount("Select InvoiceID from AllInvoicesDetailsPayment where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=1 and RetunChangeID=" & Val(TxtReturnNo.Text) & "")
            Dim ResultNo1 As String = Clsmain.MaxAccount("Select InvoiceID from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and PayType=0 and FrmValue=10 and InvoiceID=" & Val(TxtReturnNo.Text) & " and TypeReturn=0")
            If Val(ResultNo) > 0 Then
                MessageBox.Show(Clsmain.GetMsg("ChangeInvoice") & ResultNo, Clsmain.GetMsg("HeaderRepN"))
                ClearData()
            ElseIf Val(ResultNo1) > 0 Then
                MessageBox.Show(Clsmain.GetMsg("ReturnSalesFoundN") & ResultNo1, Clsmain.GetMsg("HeaderRepN"))
                ClearData()
            Else
                LoadRepelcedInvoice()
            End If
        Else
            ClearData()
        End If
    End Sub
    ''' <summary>
    ''' Loads only an invoice with this InvoiceID that has PayType 0, FrmValue 10 and TypeReturn 1.
    ''' The AccID subquery takes the smallest MDCode in MainData for the branch with MFrmValue 0 and
    ''' MNotes '0'. BtnSave is enabled only on a match.
    ''' </summary>
    Private Sub LoadRepelcedInvoice()
        Dim Sqlcon As New SqlConnection
        Dim sqlDR As SqlDataReader = Nothing
        Try
            Sqlcon.ConnectionString = SqlConstring
            Dim sqlcmd As New SqlCommand
            sqlcmd.Connection = Sqlcon
            Sqlcon.Open()
            sqlcmd.CommandText = "Select DateGr,NetInv,TimeIN,InvoiceCode,(Select min(MDCode) from MainData where  MBranchID=" & BranchID & " and MFrmValue=0 and MNotes='0') as AccID  from ViewAllInvoice where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and PayType=0 and FrmValue=10 and InvoiceID=@InvoiceID and TypeReturn=1"
            sqlcmd.Parameters.AddWithValue("@InvoiceID", TxtReturnNo.Text)
            sqlDR = sqlcmd.ExecuteReader
            If sqlDR.Read Then
                ' Rounded to two decimals, so 12.3456 is shown as 12.35.
                TxtNetInvoice.Text = Math.Round(Val(sqlDR("NetInv").ToString), 2)
                ' Date and time are joined with a space into a single display value.
                TxtDate.Text = sqlDR("DateGr").ToString & " " & sqlDR("TimeIN").ToString
                TxtID.Text = sqlDR("InvoiceCode").ToString
                TxtAccID.Text = sqlDR("AccID").ToString
                BtnSave.Enabled = True
                BtnSave.Focus()
            Else
                BtnSave.Enabled = False
                ClearData()
            End If
            sqlDR.Close()
            Sqlcon.Close()
        Catch ex As Exception
            BtnSave.Enabled = False
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            If sqlDR IsNot Nothing Then sqlDR.Close()
            Sqlcon.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Used on both rejection paths and on a missing invoice; it leaves BtnSave.Enabled untouched.
    ''' </summary>
    Public Sub ClearData()
        TxtNetInvoice.Text = ""
        TxtDate.Text = ""
        TxtID.Text = ""
        TxtAccID.Text = ""
        TxtReturnNo.Text = ""
        TxtReturnNo.Focus()
    End Sub
    Private Sub FrmReturnAmount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetting()
    End Sub
    Private Sub FrmReturnAmount_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Report.Dispose()
    End Sub
    ''' <summary>
    ''' Reads only the first SettingSystem row. If the table is empty, CalnderID and PrintAuto keep
    ''' their earlier values.
    ''' </summary>
    Sub GetSetting()
        Dim Sqlcon As New SqlConnection
        Sqlcon.ConnectionString = SqlConstring
        Dim sqlcmd As New SqlCommand
        sqlcmd.Connection = Sqlcon
        Sqlcon.Open()
        sqlcmd.CommandText = "SELECT * FROM  SettingSystem"
        Dim DR As SqlDataReader = sqlcmd.ExecuteReader
        If DR.Read Then
            CalnderID = Val(DR("TypeCalendarNo"))
            PrintAuto = Val(DR("ChSelectPrint"))
        End If
        sqlcmd.Dispose()
        DR.Close()
        Sqlcon.Close()
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ClosePaymentInvoice()
    End Sub
    ''' <summary>
    ''' TxtAccID, TxtID, TxtNetInvoice and TxtReturnNo must already be filled by
    ''' LoadRepelcedInvoice, because the update, posting and transfer all read them.
    ''' </summary>
    Sub ClosePaymentInvoice()
        Dim SqlCon As New SqlConnection
        Dim SqlCoM As New SqlCommand
        Try
            Dim TyDate As String = ""
            ' A CalnderID of 0 stores the ConvertDateCalendarH result in DateHi, and any other
            ' value uses ConvertDateCalendarG. DateGr always gets today's yyyy/MM/dd.
            If CalnderID = 0 Then
                TyDate = Clsmain.ConvertDateCalendarH(Format(Now, "yyyy/MM/dd"))
            Else
                TyDate = Clsmain.ConvertDateCalendarG(Format(Now, "yyyy/MM/dd"))
            End If
            ' A result of "0" means the cashier account was not found, so the save stops before
            ' any row is changed.
            If Clsmain.GetEnter8("MainData", "MAccID", "MDCode", TxtAccID.Text, "MFrmValue", 0, "MBranchID", BranchID) = "0" Then
                MessageBox.Show(Clsmain.GetMsg("AccCashSalesN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            SqlCon.ConnectionString = SqlConstring
            SqlCon.Open()
            SqlCoM.Connection = SqlCon
            SqlCoM.CommandType = CommandType.Text
            ' Matches on InvoiceCode (TxtID) with FrmValue 10, not on the typed InvoiceID.
            SqlCoM.CommandText = "Update AllInvoices set TypeReturn=0,TimeIN='" & Format(Now, "HH:mm") & "',DateGr='" & Format(Now, "yyyy/MM/dd") & "',DateHi='" & TyDate & "',CashierID=@CashierID,UserID=" & UserLoginID & ",SalesManCode=" & SalesmanPosID & " where FrmValue=10 and InvoiceCode=@InvoiceCode"
            SqlCoM.Parameters.AddWithValue("@CashierID", TxtAccID.Text)
            SqlCoM.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim RNoEffect As Integer = SqlCoM.ExecuteNonQuery
            ' Posting, the transfer log, printing and closing run only when at least one row
            ' changed; zero rows leaves the form open with no message.
            If RNoEffect > 0 Then
                If Clsmain.GetPostDoc("10") = True Then
                    Clsmain.ValdationPostDoc(10, TxtID.Text, TxtNetInvoice.Text)
                End If
                ' Logs the transfer with a fixed description, type 17 and the typed return number
                ' for this branch.
                Clsmain.SaveAllTransfer("إرجاع مبلغ للعميل إستبدال", 17, 0, TxtReturnNo.Text, BranchID)
                If PrintAuto = True Then
                    BTNPRINTED()
                End If
                Me.Close()
            End If
            SqlCoM.Dispose()
            SqlCon.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            SqlCoM.Dispose()
            SqlCon.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills DSReport with the invoice's detail rows where ProductItem is '0', plus company data.
    ''' The branch image is used when it is not null, and the branch VAT number unless it is empty.
    ''' Phone and fax are joined as company " - " branch. One copy is printed; an error is only
    ''' shown, and the caller still closes the form.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim SQLStr As String = ""
            Dim SqlCon As New SqlConnection
            SqlCon.ConnectionString = SqlConstring
            Dim DSRep As New DSReport
            SQLStr = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and ProductItem='0'"
            Dim ComReport As New SqlDataAdapter(SQLStr, SqlCon)
            ComReport.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            ComReport.Fill(DSRep, "ViewAllInvoice_InvoiceDetails")
            SQLStr = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=" & BranchID & ") as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=" & BranchID & ") as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ")='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ") End as CIVATNo FROM ViewCompanyData"
            ComReport = New SqlDataAdapter(SQLStr, SqlCon)
            ComReport.Fill(DSRep, "ViewCompanyData")
            Dim ReportPath As String = System.Windows.Forms.Application.StartupPath & "\SalesInvoicesReturnCash.rpt"
            ' Company Arabic name, a line break, then the branch name; passed as the Per1 report
            ' parameter.
            Dim CiName As String = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbCrLf & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID)
            Dim CashierFooter As String = Clsmain.GetRegValue(Clsmain.GetApplicationName, "CashierFooter")
            Report.Load(ReportPath)
            Report.SetDataSource(DSRep)
            paramFields = Report.DataDefinition.ParameterFields
            SetParameter(paramFields, "Per", 0)
            SetParameter(paramFields, "Per1", CiName)
            SetParameter(paramFields, "Per2", "")
            ' Printer name comes from the application's registry value "printcashier".
            Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier")
            Report.PrintToPrinter(1, True, 0, 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function
    Private Sub TxtReturnNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtReturnNo.TextChanged

    End Sub

    ''' <summary>
    ''' Closes without saving; nothing is written to the invoice.
    ''' </summary>
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Me.Close()
    End Sub
End Class
