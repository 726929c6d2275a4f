''' <summary>
''' Stock inventory documents (FrmValue 7).
''' </summary>
Public Class FrmReportOfInventroyStocks
    Inherits FrmStockDocumentsList
    Dim adjuR As String = ""

    Public Sub New()
        Me.Name = "FrmReportOfInventroyStocks"
        TypeValues = {7}
        CmbTypeEdit.Items.Add(If(currentLanguage = "en-Us", "Inventory", "جرد مخزني"))
        ' Preselecting the only type lets the base Shown handler list FrmValue 7 documents at
        ' once.
        CmbTypeEdit.SelectedIndex = 0
    End Sub

    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
        Return Nothing
    End Function

    ''' <summary>
    ''' With a single type, TypeIndex is not read, and the document always opens with type 0 and the
    ''' clicked InvoiceID.
    ''' </summary>
    Protected Overrides Sub OpenDocument(ByVal TypeIndex As Integer, ByVal DocNo As String)
        Dim F As New FrmInventoryStocks
        F.GetTypeAddj(0, DocNo)
        F.MdiParent = Me.MdiParent
        F.Show()
    End Sub
End Class
