''' <summary>
''' A payment (FrmValueVoucher 0), receipt (1) or discount (2) voucher of this branch and year,
''' shown by its number.
''' </summary>
Public Class FrmPaymentVouchers
    Inherits FrmShowDocument
    Protected VoucherType As Integer = 0

    Public Sub GetTypeAddj(ByVal T As Integer, ByVal VoucherNo As String)
        Me.Text = VoucherNo
        ShowRows("Select * from ViewAllVouchers_VouchersDetails where VoucherCode=@p0 and FrmValueVoucher=@p1 and BranchID=@p2 and FinancialID=@p3", VoucherNo, VoucherType, BranchID, FinancialID)
    End Sub
End Class

Public Class FrmPaymentVouchersComposite
    Inherits FrmPaymentVouchers
End Class

Public Class FrmReceiptVouchers
    Inherits FrmPaymentVouchers
    Public Sub New()
        VoucherType = 1
    End Sub
End Class

Public Class FrmReceiptVouchersComposite
    Inherits FrmReceiptVouchers
End Class

Public Class FrmDiscountVouchers
    Inherits FrmPaymentVouchers
    Public Sub New()
        VoucherType = 2
    End Sub
End Class

''' <summary>
''' The receipt vouchers paid against one sales invoice (InvID).
''' </summary>
Public Class FrmReportOfVouchersReceipt
    Inherits FrmShowDocument
    Public InvID As String = ""

    Private Sub FrmReportOfVouchersReceipt_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = InvID
        ShowRows("Select * from ViewAllVouchers_VouchersDetails where InvoiceNo=@p0 and FrmValueVoucher=1 and BranchID=@p1 and FinancialID=@p2", InvID, BranchID, FinancialID)
    End Sub
End Class

''' <summary>
''' The lines of one journal entry (MoveCode) of this branch and year.
''' </summary>
Public Class FrmMovementsEntry
    Inherits FrmShowDocument

    Public Sub GetTypeAddj(ByVal T As Integer, ByVal MoveNo As String)
        Me.Text = MoveNo
        ShowRows("Select MoveCode,DateGr,AccID,AccName,AccNameEng,DebitLocal,CreditLocal,Details,DocNo,TypeNameGaid from ViewMovementsEntry where MoveCode=@p0 and BranchID=@p1 and FinancialID=@p2", MoveNo, BranchID, FinancialID)
    End Sub
End Class

''' <summary>
''' One fixed asset (AssetID) with its depreciation lines.
''' </summary>
Public Class FrmFxiedAsset
    Inherits FrmShowDocument

    Public Sub GetTypeAddjR(ByVal AssetID As String)
        Me.Text = AssetID
        ShowRows("Select * from FxiedAssets A left join FxiedAssetsDetails D on D.AssetID=A.AssetID where A.AssetID=@p0", AssetID)
    End Sub
End Class

''' <summary>
''' The opening balances of the branch in this year: of the account AccRID, or of every account.
''' </summary>
Public Class FrmOpeningBalance
    Inherits FrmShowDocument
    Public AccRID As String = ""

    Private Sub FrmOpeningBalance_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ShowRows("Select B.AccID,T.AccName,T.AccNameEng,B.StartDebit,B.StartCredit from AccountBalance B inner join TreeAccount T on T.AccID=B.AccID where B.BranchID=@p0 and B.FinancialID=@p1 and (@p2='' or B.AccID=@p2) Order by B.AccID", BranchID, FinancialID, AccRID)
    End Sub
End Class
