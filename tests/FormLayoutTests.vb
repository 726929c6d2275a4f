Imports Xunit

Public Class FormLayoutTests
    <Fact>
    Public Sub EveryFormBuildsWithItsControlsSizedInsideTheirContainers()
        ' The session is started before any form is constructed, because the constructors below
        ' run inside it.
        SettingSystem.FrmPrintes.StartSession()
        Dim Parts = {GetType(Classes.ClsClasses), GetType(Reports.ClsReport), GetType(Accounting.ModAccounting), GetType(BasicData.FrmSearchData),
                     GetType(Inventory_Stocks.FrmTransferBranches), GetType(Purchases.FrmPurchaseInvoices), GetType(PointOfSales.FrmSalesInvoices), GetType(SettingSystem.FrmPrintes)}
        Dim Faults As New List(Of String)
        For Each Part In Parts
            ' Each assembly that holds one of the listed types is scanned. Only concrete forms
            ' that have a parameterless constructor can be built by Activator, so the others are
            ' passed over.
            For Each T In Part.Assembly.GetTypes().Where(Function(X) GetType(Form).IsAssignableFrom(X) AndAlso Not X.IsAbstract AndAlso X.GetConstructor(Type.EmptyTypes) IsNot Nothing)
                Try
                    Using F As Form = CType(Activator.CreateInstance(T), Form)
                        CheckInside(F, T.Name, Faults)
                    End Using
                Catch Ex As Exception
                    ' Activator wraps a failing constructor's exception in another exception, so
                    ' the inner message is kept when there is one.
                    Faults.Add(T.Name & ": " & If(Ex.InnerException, Ex).Message)
                End Try
            Next
        Next
        Assert.Empty(Faults)
    End Sub

    Private Sub CheckInside(ByVal Parent As Control, ByVal Name As String, ByVal Faults As List(Of String))
        For Each C As Control In Parent.Controls
            ' Docked controls, tab pages and split panels take their bounds from their container,
            ' so only freely placed controls are measured.
            If C.Dock = DockStyle.None AndAlso Not TypeOf C Is TabPage AndAlso Not TypeOf C Is SplitterPanel Then
                If C.Width <= 0 OrElse C.Height <= 0 Then Faults.Add(Name & "." & C.Name & " has no size")
                ' A one-pixel margin is allowed past the parent's client area.
                If C.Left < 0 OrElse C.Top < 0 OrElse C.Right > Parent.ClientSize.Width + 1 OrElse C.Bottom > Parent.ClientSize.Height + 1 Then Faults.Add(Name & "." & C.Name & " lies outside " & Parent.Name)
                ' A control whose top is within one font height of a captioned group box lies over
                ' the caption text.
                If TypeOf Parent Is GroupBox AndAlso Parent.Text <> "" AndAlso C.Top < Parent.Font.Height Then Faults.Add(Name & "." & C.Name & " covers the caption of " & Parent.Name)
            End If
            ' Docked and skipped controls are still descended into, so every nested control on the
            ' form gets checked.
            CheckInside(C, Name, Faults)
        Next
    End Sub
End Class
