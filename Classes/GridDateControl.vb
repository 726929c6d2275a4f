Imports System.Globalization
''' <summary>
''' A grid column whose cells are edited with a date picker; the cell holds yyyy/MM/dd.
''' </summary>
Public Class GridDateControl
    Inherits DataGridViewColumn
    ''' <summary>
    ''' Each cell of this column is cloned from a GridDateCell template, so every cell edits through
    ''' GridDateEditor.
    ''' </summary>
    Public Sub New()
        MyBase.New(New GridDateCell())
    End Sub
End Class

Public Class GridDateCell
    Inherits DataGridViewTextBoxCell

    ''' <summary>
    ''' The grid calls this once the EditType editor exists. It copies the cell's font and loads the
    ''' cell's date into the picker.
    ''' </summary>
    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        ' The text cell's own setup would put a text box in place of the date editor.
        Dim Ctl = CType(DataGridView.EditingControl, GridDateEditor)
        Ctl.ApplyCellStyleToEditingControl(dataGridViewCellStyle)
        Dim D As Date
        ' A blank cell converts to an empty string, fails TryParse and opens the picker on today's
        ' date.
        Ctl.Value = If(Date.TryParse(Convert.ToString(Value), D), D, Date.Today)
    End Sub

    Public Overrides ReadOnly Property EditType As Type
        Get
            Return GetType(GridDateEditor)
        End Get
    End Property
End Class

Public Class GridDateEditor
    Inherits DateTimePicker
    Implements IDataGridViewEditingControl
    ''' <summary>
    ''' Set by each value change, and read or reset by the grid through EditingControlValueChanged.
    ''' </summary>
    Private Changed As Boolean

    Public Sub New()
        Format = DateTimePickerFormat.Custom
        CustomFormat = "yyyy/MM/dd"
    End Sub

    Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' The invariant culture keeps the slash separator whatever the user's culture is, so
            ' the cell always gets yyyy/MM/dd.
            Return Value.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture)
        End Get
        Set(ByVal v As Object)
            Dim D As Date
            ' Text that does not parse is ignored, and the picker keeps its current date.
            If Date.TryParse(Convert.ToString(v), D) Then Value = D
        End Set
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return EditingControlFormattedValue
    End Function

    Public Sub ApplyCellStyleToEditingControl(ByVal style As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Font = style.Font
    End Sub

    Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
    Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView

    Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Masking with KeyCode drops Shift, Ctrl and Alt, so Shift+Left is handled like Left.
        ' Navigation keys stay with the picker, and other keys go to it only when the grid does
        ' not claim them.
        Select Case key And Keys.KeyCode
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                Return True
        End Select
        Return Not dataGridViewWantsInputKey
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' The editor keeps its size and place when the date changes.
            Return False
        End Get
    End Property

    Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return Changed
        End Get
        Set(ByVal v As Boolean)
            Changed = v
        End Set
    End Property

    ''' <summary>
    ''' Marks the cell dirty on each change so the grid will commit the new date. Before the editor
    ''' is attached to a grid, only the flag is set.
    ''' </summary>
    Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
        Changed = True
        If EditingControlDataGridView IsNot Nothing Then EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(e)
    End Sub
End Class
