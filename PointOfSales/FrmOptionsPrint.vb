' A modal choice dialog that picks an invoice label from CmbType and an express flag from
' CmbTypeEx, then publishes them in TypePrint and TypeExpress. The caller reads both fields once
' the form closes. Print or F4 fills the fields through PrintOption before closing. Undo or Escape
' clears TypePrint instead.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmOptionsPrint

    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' An empty string after closing means the user cancelled.
    ''' </summary>
    Public TypePrint As String = ""
    Public TypeExpress As String = ""


    Private Sub FrmOptionsPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both lists start on their first item, so confirming at once gives the first label and an
        ' express flag of "1".
        CmbType.SelectedIndex = 0
        CmbTypeEx.SelectedIndex = 0
        CmbType.Focus()
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        TypePrint = ""
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            ' Enter moves focus to the next control instead of confirming.
            SendKeys.Send("{TAB}")

        ElseIf keyData = Keys.Escape Then
            TypePrint = ""
            Me.Close()
        ElseIf keyData = Keys.F4 Then
            Call PrintOption()
            Me.Close()
        End If

    End Function

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call PrintOption()
        Me.Close()
    End Sub

    Sub PrintOption()
        ' Any index above 2 leaves TypePrint at its previous value.
        If CmbType.SelectedIndex = 0 Then
            TypePrint = "( فاتورة أصل )"
        ElseIf CmbType.SelectedIndex = 1 Then
            TypePrint = "( فاتورة نسخة )"
        ElseIf CmbType.SelectedIndex = 2 Then
            TypePrint = "( فاتورة بدل فاقد )"
        End If
        If CmbTypeEx.SelectedIndex = 0 Then
            TypeExpress = "1"
        Else
            TypeExpress = "0"
        End If

    End Sub

    Private Sub RBNoAdd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
