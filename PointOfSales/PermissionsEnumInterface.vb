''' <summary>
''' Names some screens give to the permission numbers the other screens check directly.
''' </summary>
Friend Enum PermissionsEnumInterface
    ViewAllInvoiceSales = 134
    ShowScreen = 244
    ReportSalesInvoice = 245
End Enum

Friend Enum FrmPermission
    RUser = 134
    RShow = 561
    RPrint = 562
End Enum

Friend Enum Programs
    NegativeBalanceItems = 283
End Enum

Friend Enum Permissions
    AllowViewUsersAllUsers = 134
End Enum
