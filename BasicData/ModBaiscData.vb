''' <summary>
''' Session values of the master data forms, set by the start, and the values the forms hand on
''' to each other.
''' </summary>
Module ModBaiscData
    Public SqlConstring As String
    Public UserLoginID As String
    Public BranchID As String
    Public FinancialID As String
    Public FYear As Boolean = False
    Public currentLanguage As String = ""
    Public PermissionString As String = ""
    Public PermissionStringAcc As String = ""
    Public WarehousePosID As Integer = 0
    Public AccNoR As String = "0"
    Public CustomerID As String = ""
    Public ItemNo As String = ""
    Public NameFrmr As String = ""
    Public Price3 As String = "0.00"
    Public Price3D As Integer = 2
    ''' <summary>
    ''' The group and the next item number picked in the items tree.
    ''' </summary>
    Public GRTREE As String = ""
    Public ITTREE As String = ""
    Public ItemNoTree As Integer = 0
    ''' <summary>
    ''' The picture file taken by FrmTakeImage; empty when none was taken.
    ''' </summary>
    Public FileNameImage As String = ""

    Public Sub SetKeyboardLanguage(ByVal culName As String)
        Dim _culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo(culName)
        System.Windows.Forms.InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.FromCulture(_culture)
    End Sub
End Module

Public Enum ePermissions
    EditDeleteProductCost = 344
    LISTEditMainDatas = 581
    AssetUnitNew = 815
    AssetUnitEdit = 816
    AssetUnitDelete = 817
    AssetUnitPrint = 818
    NotSaveVoucherWithMessageInventorySotres_UnitL1 = 819
End Enum

''' <summary>
''' The rights of the item classes form (FrmGroupsSub).
''' </summary>
Public Enum Per
    NewRec = 820
    EditRec = 821
    DeletRec = 822
    PrintRec = 823
    BdataPass = 581
End Enum
