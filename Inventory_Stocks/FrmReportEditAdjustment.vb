''' <summary>
''' Adjustment documents: index 0 increases (FrmValue 1), index 1 decreases (FrmValue 2).
''' </summary>
Public Class FrmReportEditAdjustment
    Inherits FrmStockDocumentsList

    Public Sub New()
        Me.Name = "FrmReportEditAdjustment"
        ' Kept in the same order as the combo items added below, so index 0 lists FrmValue 1 and
        ' index 1 lists FrmValue 2.
        TypeValues = {1, 2}
        If currentLanguage = "en-Us" Then
            ' No item is preselected, so the list stays empty on show until a type is picked.
            CmbTypeEdit.Items.AddRange({"Increase", "Decrease"})
        Else
            CmbTypeEdit.Items.AddRange({"تعديل بالزيادة", "تعديل بالنقصان"})
        End If
    End Sub

    Protected Overrides Sub OpenDocument(ByVal TypeIndex As Integer, ByVal DocNo As String)
        Dim F As New FrmEditAdjustment
        F.GetTypeAddj(TypeIndex, DocNo)
        F.MdiParent = Me.MdiParent
        F.Show()
    End Sub
End Class
