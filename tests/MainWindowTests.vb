Imports Xunit

Public Class MainWindowTests
    <Fact>
    Public Sub MainWindowListsEveryJobFormAndOpensIt()
        Using Main As New SettingSystem.FrmPrintes
            Dim Entries = Main.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)().SelectMany(Function(M) M.DropDownItems.Cast(Of ToolStripItem)()).Select(Function(I) I.Text).ToList()
            Dim Expected = SettingSystem.FrmPrintes.Jobs.Values.SelectMany(Function(T) T).Select(Function(T) T.Name).ToList()
            Assert.Equal(Expected, Entries)
            Assert.Contains("FrmDiscountCards", Entries)
            Dim Child As Form = Main.OpenJob(GetType(SettingSystem.FrmDiscountCards))
            Assert.Same(Main, Child.MdiParent)
            Assert.True(Main.IsMdiContainer)
        End Using
    End Sub
End Class
