''' <summary>
''' The master data part's class; the other parts only create it.
''' </summary>
Public Class ClsBasicData
End Class
