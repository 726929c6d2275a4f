Imports System.Data.SqlClient

''' <summary>
''' What the tests of the jobs share: the session, started as the main window starts it; the
''' database stand-in (db/start.sh) through parameterised SQL (@P0, @P1, ...); the forms a test
''' opens, disposed after it; and the message boxes, answered Yes (or OK) with their texts kept in Shown.
''' </summary>
Public MustInherit Class JobTest
    Implements IDisposable

    Protected ReadOnly Shown As New List(Of String)
    ''' <summary>The answers to the next message boxes; Yes (or OK) when empty.</summary>
    Protected ReadOnly Answers As New Queue(Of DialogResult)
    Protected WithEvents Answer As New Timer With {.Interval = 50}
    Protected ReadOnly Opened As New List(Of Form)
    ''' <summary>The documents a test saves, for its class to remove again.</summary>
    Protected ReadOnly Saved As New List(Of String)

    Protected Sub New()
        SettingSystem.FrmPrintes.StartSession()
        Answer.Start()
    End Sub

    ''' <summary>Stops answering and disposes the forms the test opened and every form still open.</summary>
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Answer.Stop()
        For Each F In Opened.Concat(Application.OpenForms.Cast(Of Form)()).ToList()
            F.Dispose()
        Next
    End Sub

    Protected Shared ReadOnly Property ConString As String
        Get
            Return Classes.ModClasses.SqlConstring
        End Get
    End Property

    ''' <summary>Answers every open message box with the next of Answers, or Yes (or OK), and keeps its text; hands any other open form to AnswerForm.</summary>
    Private Sub Answer_Tick(sender As Object, e As EventArgs) Handles Answer.Tick
        For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If F.GetType().Name.Contains("MessageBox") Then
                Dim Fields = F.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Shown.Add(String.Join("|", Fields.Where(Function(X) X.FieldType Is GetType(String)).Select(Function(X) CStr(X.GetValue(F)))))
                Dim Buttons = Fields.Where(Function(X) X.FieldType Is GetType(MessageBoxButtons)).Select(Function(X) CType(X.GetValue(F), MessageBoxButtons)).FirstOrDefault()
                F.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), If(Buttons = MessageBoxButtons.OK OrElse Buttons = MessageBoxButtons.OKCancel, DialogResult.OK, DialogResult.Yes))
            Else
                AnswerForm(F)
            End If
        Next
    End Sub

    ''' <summary>What a test class does at each tick with an open form that is no message box.</summary>
    Protected Overridable Sub AnswerForm(F As Form)
    End Sub

    Protected Function Open(Of T As {Form, New})() As T
        Return Open(New T)
    End Function

    Protected Function Open(Of T As Form)(F As T) As T
        Opened.Add(F)
        F.Show()
        Application.DoEvents()
        Return F
    End Function

    ''' <summary>A control of the form by its name, at any depth.</summary>
    Protected Shared Function C(F As Form, Name As String) As Object
        Return F.Controls.Find(Name, True).First()
    End Function

    Protected Shared Sub Click(F As Form, Name As String)
        CType(C(F, Name), Button).PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function Command(Con As SqlConnection, Sql As String, Values() As Object) As SqlCommand
        Dim Cmd As New SqlCommand(Sql, Con)
        For I = 0 To Values.Length - 1
            Cmd.Parameters.AddWithValue("@P" & I, Values(I))
        Next
        Con.Open()
        Return Cmd
    End Function

    Protected Shared Function Exec(Sql As String, ParamArray Values() As Object) As Integer
        Using Con As New SqlConnection(ConString), Cmd = Command(Con, Sql, Values)
            Return Cmd.ExecuteNonQuery()
        End Using
    End Function

    Protected Shared Function Scalar(Sql As String, ParamArray Values() As Object) As Object
        Using Con As New SqlConnection(ConString), Cmd = Command(Con, Sql, Values)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    Protected Shared Function Count(Sql As String, ParamArray Values() As Object) As Integer
        Return CInt(Scalar("SELECT COUNT(*) FROM " & Sql, Values))
    End Function

    ''' <summary>What the SMS gateway stand-in (db/start.sh) has kept of the texts it took: out/sms.txt.</summary>
    Protected Shared Function GatewayTexts() As String
        Dim File = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Classes.ClsClasses).Assembly.Location), "..", "sms.txt")
        Return If(IO.File.Exists(File), IO.File.ReadAllText(File), "")
    End Function

    ''' <summary>The stock of an item in warehouse 2 of branch 1, as Quantity keeps it.</summary>
    Protected Shared Function QuantityAv(Item As String) As Double
        Return CDbl(Scalar("SELECT QuantityAv FROM Quantity WHERE ItemID = @P0 AND BranchID = 1 AND WareHouseID = 2 AND BatchNo = ''", Item))
    End Function

    ''' <summary>Types Text into a cell of the grid as a user does, through the cell's editor (a list picks the item shown as Text), and leaves the cell.</summary>
    Protected Shared Sub TypeCell(Grid As DataGridView, Row As Integer, Column As String, Text As String)
        Grid.CurrentCell = Grid.Rows(Row).Cells(Column)
        Grid.BeginEdit(True)
        Dim List = TryCast(Grid.EditingControl, ComboBox)
        If List Is Nothing Then Grid.EditingControl.Text = Text Else List.SelectedIndex = List.FindStringExact(Text)
        Grid.EndEdit()
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks the first line of the form's grid DGVINVOICE as a user does, the grid having the focus.</summary>
    Protected Shared Sub ClickLine(F As Form)
        Dim Grid As DataGridView = C(F, "DGVINVOICE")
        Grid.Focus()
        Grid.CurrentCell = Rows(F).First().Cells("ItemID")
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(Grid.CurrentCell.ColumnIndex, 0)})
        Application.DoEvents()
    End Sub

    ''' <summary>Double-clicks a cell of a grid as a user does.</summary>
    Protected Shared Sub DoubleClick(Cell As DataGridViewCell)
        Cell.DataGridView.CurrentCell = Cell
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Cell.DataGridView, {New DataGridViewCellEventArgs(Cell.ColumnIndex, Cell.RowIndex)})
        Application.DoEvents()
    End Sub

    ''' <summary>The rows of the form's grid DGVINVOICE, without the new row.</summary>
    Protected Shared Function Rows(F As Form) As List(Of DataGridViewRow)
        Return CType(C(F, "DGVINVOICE"), DataGridView).Rows.Cast(Of DataGridViewRow)().Where(Function(R) Not R.IsNewRow).ToList()
    End Function
End Class
