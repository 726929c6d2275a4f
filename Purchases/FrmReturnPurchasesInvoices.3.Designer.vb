Partial Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

End Class
