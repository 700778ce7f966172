' Stand-in for the commercial grid control (C1FlexGrid) used by the program.
' Built on the Windows Forms DataGridView, with only the members the program calls.
' This file: the row and column collections handed out by C1FlexGrid.Rows and .Cols.
' Grid row 0 is the caption row (the DataGridView column headers); grid row r >= 1 is
' DataGridView row r - 1. Columns map 1:1.

Public Class RowCollection
    Private ReadOnly mGrid As C1FlexGrid

    Friend Sub New(ByVal grid As C1FlexGrid)
        mGrid = grid
    End Sub

    ' Counts the caption row, so an empty grid has Count = 1.
    Public Property Count() As Integer
        Get
            Return mGrid.BaseRows.Count + 1
        End Get
        Set(ByVal value As Integer)
            mGrid.SetDataRowCount(Math.Max(value - 1, 0))
        End Set
    End Property

    Public Function Add() As Row
        mGrid.SetDataRowCount(mGrid.BaseRows.Count + 1)
        Return New Row(mGrid, mGrid.BaseRows.Count)
    End Function

    Public Sub Remove(ByVal index As Integer)
        If index < 1 OrElse index > mGrid.BaseRows.Count Then Exit Sub
        mGrid.EndEditQuietly()
        mGrid.BaseRows.RemoveAt(index - 1)
    End Sub

    ' Row height in pixels.
    Public Property DefaultSize() As Integer
        Get
            Return mGrid.RowTemplate.Height
        End Get
        Set(ByVal value As Integer)
            mGrid.RowTemplate.Height = value
            Dim r As DataGridViewRow
            For Each r In mGrid.BaseRows
                r.Height = value
            Next
        End Set
    End Property

    Public ReadOnly Property Selected() As SelectedRowCollection
        Get
            Return New SelectedRowCollection(mGrid)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As Row
        Get
            Return New Row(mGrid, index)
        End Get
    End Property
End Class

Public Class SelectedRowCollection
    Private ReadOnly mGrid As C1FlexGrid

    Friend Sub New(ByVal grid As C1FlexGrid)
        mGrid = grid
    End Sub

    ' Number of selected data rows.
    Public ReadOnly Property Count() As Integer
        Get
            Dim n As Integer = 0
            Dim r As DataGridViewRow
            For Each r In mGrid.BaseRows
                If r.Selected Then n = n + 1
            Next
            Return n
        End Get
    End Property
End Class

Public Class Row
    Private ReadOnly mGrid As C1FlexGrid
    Private ReadOnly mIndex As Integer

    Friend Sub New(ByVal grid As C1FlexGrid, ByVal index As Integer)
        mGrid = grid
        mIndex = index
    End Sub

    Public Property Selected() As Boolean
        Get
            If mIndex < 1 OrElse mIndex > mGrid.BaseRows.Count Then Return False
            Return mGrid.BaseRows(mIndex - 1).Selected
        End Get
        Set(ByVal value As Boolean)
            If mIndex < 1 OrElse mIndex > mGrid.BaseRows.Count Then Exit Property
            mGrid.BaseRows(mIndex - 1).Selected = value
        End Set
    End Property

    Default Public Property Item(ByVal col As Integer) As Object
        Get
            Return mGrid.GetData(mIndex, col)
        End Get
        Set(ByVal value As Object)
            mGrid.SetData(mIndex, col, value)
        End Set
    End Property
End Class

Public Class ColumnCollection
    Private ReadOnly mGrid As C1FlexGrid
    Private ReadOnly mList As New List(Of Column)

    Friend Sub New(ByVal grid As C1FlexGrid)
        mGrid = grid
    End Sub

    Public Property Count() As Integer
        Get
            Return mGrid.ColumnCount
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then value = 0
            mGrid.EndEditQuietly()
            If value = 0 Then mGrid.BaseRows.Clear()
            mGrid.ColumnCount = value
            If mList.Count > value Then mList.RemoveRange(value, mList.Count - value)
        End Set
    End Property

    ' Number of fixed (header) columns; stored only.
    Public Property Fixed() As Integer

    Default Public ReadOnly Property Item(ByVal index As Integer) As Column
        Get
            If index < 0 OrElse index >= mGrid.ColumnCount Then
                Throw New ArgumentOutOfRangeException("index")
            End If
            Do While mList.Count < mGrid.ColumnCount
                mList.Add(New Column(mGrid, mList.Count))
            Loop
            Return mList(index)
        End Get
    End Property
End Class

Public Class Column
    Private ReadOnly mGrid As C1FlexGrid
    Private ReadOnly mIndex As Integer
    Private mComboList As String = ""
    Private mTextAlign As TextAlignEnum = TextAlignEnum.LeftCenter
    Private mTextAlignFixed As TextAlignEnum = TextAlignEnum.LeftCenter

    Friend Sub New(ByVal grid As C1FlexGrid, ByVal index As Integer)
        mGrid = grid
        mIndex = index
    End Sub

    Private ReadOnly Property Base() As DataGridViewColumn
        Get
            Return mGrid.Columns(mIndex)
        End Get
    End Property

    Public Property Caption() As String
        Get
            Return Base.HeaderText
        End Get
        Set(ByVal value As String)
            Base.HeaderText = value
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return Base.Width
        End Get
        Set(ByVal value As Integer)
            ' A width below the column's MinimumWidth is raised to that minimum, so -1 gives the
            ' narrowest width here, whereas C1FlexGrid takes a width of -1 to mean its default
            ' width.
            Base.Width = Math.Max(value, Base.MinimumWidth)
        End Set
    End Property

    ' Values stored in the column are converted to this type; Nothing stores them as given.
    Public Property DataType() As Type

    Public Property TextAlign() As TextAlignEnum
        Get
            Return mTextAlign
        End Get
        Set(ByVal value As TextAlignEnum)
            mTextAlign = value
            Base.DefaultCellStyle.Alignment = ToAlignment(value)
        End Set
    End Property

    Public Property TextAlignFixed() As TextAlignEnum
        Get
            Return mTextAlignFixed
        End Get
        Set(ByVal value As TextAlignEnum)
            mTextAlignFixed = value
            Base.HeaderCell.Style.Alignment = ToAlignment(value)
        End Set
    End Property

    ' "a|b|c" gives the column a drop-down editor with those items; "" makes it plain text.
    Public Property ComboList() As String
        Get
            Return mComboList
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = ""
            mComboList = value
            mGrid.ReplaceColumn(mIndex, value)
        End Set
    End Property

    Private Shared Function ToAlignment(ByVal value As TextAlignEnum) As DataGridViewContentAlignment
        If value = TextAlignEnum.CenterCenter Then Return DataGridViewContentAlignment.MiddleCenter
        Return DataGridViewContentAlignment.MiddleLeft
    End Function
End Class
