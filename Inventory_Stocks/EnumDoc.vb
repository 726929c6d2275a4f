''' <summary>
''' Kind of change written to the transaction log: add, edit or delete.
''' </summary>
Public Enum EnumDoc
    Save = 0
    Edit = 1
    Delete = 2
End Enum

Public Enum PermissionsEnum
    CostOfPriceIvoices = 344
End Enum
