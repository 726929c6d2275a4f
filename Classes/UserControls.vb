Imports System.ComponentModel
Imports System.Data.SqlClient
''' <summary>
''' A text box that suggests the values of one column, read when the control loads.
''' </summary>
Public MustInherit Class UserTextBox
    Inherits UserControl
    ''' <summary>
    ''' Suggestions come only from AutoCompleteCustomSource, which OnLoad fills. Until then the box
    ''' suggests nothing.
    ''' </summary>
    Protected WithEvents Box As New TextBox With {.Dock = DockStyle.Fill, .BorderStyle = BorderStyle.None,
        .AutoCompleteMode = AutoCompleteMode.SuggestAppend, .AutoCompleteSource = AutoCompleteSource.CustomSource}

    Public Sub New()
        Controls.Add(Box)
        ' Four pixels more than the text box leave room around the borderless box.
        Height = Box.PreferredHeight + 4
    End Sub

    ''' <summary>The list's SQL: one column; @BranchID is the session's branch.</summary>
    Protected MustOverride Function ListSql() As String

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' The designer gets no query.
        If DesignMode Then Return
        Try
            ' Any failure to connect or read keeps the suggestions added so far and shows no
            ' message. The Using blocks dispose the connection, command and reader.
            Using Cn As New SqlConnection(SqlConstring), Cmd As New SqlCommand(ListSql(), Cn)
                ' Every list gets @BranchID, even when its SQL does not use it.
                Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                Cn.Open()
                Using R = Cmd.ExecuteReader
                    While R.Read
                        ' A null value becomes an empty string, and duplicates are added as they
                        ' come.
                        Box.AutoCompleteCustomSource.Add(R(0).ToString)
                    End While
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub

    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return Box.Text
        End Get
        Set(ByVal value As String)
            Box.Text = value
        End Set
    End Property

    Private Sub Box_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Box.TextChanged
        ' Relays the inner box's changes so TextChanged handlers on this control fire.
        OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
        MyBase.OnBackColorChanged(e)
        If BackColor.A = 255 Then Box.BackColor = BackColor
    End Sub
End Class

''' <summary>Branch numbers, comma separated; starts with the session's branch.</summary>
Public Class UserBranches
    Inherits UserTextBox
    Protected Overrides Function ListSql() As String
        Return "SELECT BWCode FROM BranchsAndWarehouse WHERE BWType=0"
    End Function
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' Runs after the base load has filled the suggestions. An empty box starts with the
        ' session's branch, and text set before loading is kept.
        If Text = "" Then Text = BranchID
    End Sub
End Class

''' <summary>An account number.</summary>
Public Class UserControl3
    Inherits UserTextBox
    Public ValType As String = ""
    Protected Overrides Function ListSql() As String
        Return "SELECT AccID FROM TreeAccount ORDER BY AccID"
    End Function
    Public Sub GetValType(ByVal T As String)
        ValType = T
    End Sub
End Class

''' <summary>A customer or supplier name of the branch.</summary>
Public Class UserCusProv
    Inherits UserTextBox
    Protected Overrides Function ListSql() As String
        ' There is no FrmValueCust filter, so every row of the session's branch is suggested.
        Return "SELECT PCName FROM ProviderCustomers WHERE BranchID=@BranchID"
    End Function
End Class

''' <summary>A customer name of the branch.</summary>
Public Class UserCustomer
    Inherits UserTextBox
    Protected Overrides Function ListSql() As String
        ' FrmValueCust=0 narrows the branch's rows to customers.
        Return "SELECT PCName FROM ProviderCustomers WHERE FrmValueCust=0 AND BranchID=@BranchID"
    End Function
End Class
