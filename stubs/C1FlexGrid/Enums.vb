' Stand-in for the commercial grid control (C1FlexGrid) used by the program.
' Built on the Windows Forms DataGridView, with only the members the program calls.
' This file: the enums, event argument classes and event delegates.

Public Enum SortFlags
    Ascending = 1
    Descending = 2
End Enum

Public Enum ClearFlags
    UserData = 4
End Enum

Public Enum TextAlignEnum
    LeftCenter = 0
    CenterCenter = 1
End Enum

Public Enum AllowDraggingEnum
    None = 0
End Enum

Public Enum AllowResizingEnum
    None = 0
End Enum

Public Enum KeyActionEnum
    None = 0
End Enum

Public Enum SelectionModeEnum
    Row = 0
    ListBox = 1
End Enum

Public Class RowColEventArgs
    Inherits EventArgs

    Friend Sub New(ByVal row As Integer, ByVal col As Integer)
        Me.Row = row
        Me.Col = col
    End Sub

    ' Grid row number: 0 is the caption row, data rows start at 1.
    Public ReadOnly Property Row() As Integer
    Public ReadOnly Property Col() As Integer
    Public Property Cancel() As Boolean
End Class

Public Class ValidateEditEventArgs
    Inherits RowColEventArgs

    Friend Sub New(ByVal row As Integer, ByVal col As Integer)
        MyBase.New(row, col)
    End Sub
End Class

Public Delegate Sub RowColEventHandler(ByVal sender As Object, ByVal e As RowColEventArgs)
Public Delegate Sub ValidateEditEventHandler(ByVal sender As Object, ByVal e As ValidateEditEventArgs)
