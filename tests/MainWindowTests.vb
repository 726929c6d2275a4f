Imports Xunit

Public Class MainWindowTests
    <Fact>
    Public Sub MainWindowListsEveryJobFormAndOpensIt()
        Using Main As New SettingSystem.FrmPrintes
            ' Flattens the drop-down items of every top-level menu into one list, so the count
            ' covers all menus; the cast expects each top-level item to be a ToolStripMenuItem.
            Dim Entries = Main.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)().SelectMany(Function(M) M.DropDownItems.Cast(Of ToolStripItem)()).ToList()
            ' One entry a job form; the adjustment form has two, increase and decrease.
            Assert.Equal(SettingSystem.FrmPrintes.Jobs.Values.Sum(Function(T) T.Length) + 1, Entries.Count)
            Dim Cards = Entries.First(Function(I) I.Text = "Discount Cards")
            Cards.PerformClick()
            ' Single fails unless the click opened exactly one MDI child, so this also shows that
            ' no other form opened with it.
            Assert.IsType(Of SettingSystem.FrmDiscountCards)(Main.MdiChildren.Single())
            Assert.True(Main.IsMdiContainer)
        End Using
    End Sub
End Class
