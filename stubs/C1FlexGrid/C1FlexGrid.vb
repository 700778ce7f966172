' Stand-in for the commercial grid control (C1FlexGrid) used by the program.
' Built on the Windows Forms DataGridView, with only the members the program calls.
' Grid row 0 is the caption row (the DataGridView column headers); grid row r >= 1 is
' DataGridView row r - 1. Columns map 1:1. Event arguments use grid row numbers.

Public Class C1FlexGrid
    Inherits DataGridView

    Public Event BeforeEdit As RowColEventHandler
    Public Event StartEdit As RowColEventHandler
    Public Event SetupEditor As RowColEventHandler
    Public Event ChangeEdit As EventHandler
    Public Event ValidateEdit As ValidateEditEventHandler
    Public Event CellChanged As RowColEventHandler

    Private mColumnInfo As String = ""
    Private mAllowDragging As AllowDraggingEnum = AllowDraggingEnum.None
    Private mAllowResizing As AllowResizingEnum = AllowResizingEnum.None
    Private mAutoResize As Boolean
    Private mSelectionMode As SelectionModeEnum = SelectionModeEnum.Row
    Private mEditor As Control
    Private mSkipValidate As Boolean
    Private mSettingValue As Boolean
    Private mDoubleClickSeen As Boolean
    Private mLastDownTime As Integer
    Private mLastDownPos As Drawing.Point

    Public Sub New()
        MyBase.New()
        Rows = New RowCollection(Me)
        Cols = New ColumnCollection(Me)
        AllowUserToAddRows = False
        AllowUserToDeleteRows = False
        AllowUserToOrderColumns = False
        RowHeadersVisible = False
        MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        MultiSelect = False
        AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        AddHandler Me.DataError, AddressOf OnGridDataError
    End Sub

    ' ---- Internal helpers used by the collections ----

    Friend ReadOnly Property BaseRows() As DataGridViewRowCollection
        Get
            Return MyBase.Rows
        End Get
    End Property

    Friend Sub EndEditQuietly()
        If Not IsCurrentCellInEditMode Then Exit Sub
        mSkipValidate = True
        Try
            If Not EndEdit() Then CancelEdit()
        Catch
        Finally
            mSkipValidate = False
        End Try
    End Sub

    Friend Sub SetDataRowCount(ByVal n As Integer)
        EndEditQuietly()
        If n <= 0 Then
            MyBase.Rows.Clear()
        ElseIf n < MyBase.Rows.Count Then
            Do While MyBase.Rows.Count > n
                MyBase.Rows.RemoveAt(MyBase.Rows.Count - 1)
            Loop
        ElseIf n > MyBase.Rows.Count Then
            MyBase.Rows.Add(n - MyBase.Rows.Count)
        End If
    End Sub

    ' Replaces column index by a combo column (list <> "") or a text column (list = "").
    Friend Sub ReplaceColumn(ByVal index As Integer, ByVal list As String)
        Dim oldCol As DataGridViewColumn = Columns(index)
        Dim newCol As DataGridViewColumn
        If list <> "" Then
            Dim cb As New DataGridViewComboBoxColumn()
            cb.Items.AddRange(Split(list, "|"))
            newCol = cb
        ElseIf TypeOf oldCol Is DataGridViewComboBoxColumn Then
            newCol = New DataGridViewTextBoxColumn()
        Else
            Exit Sub
        End If
        EndEditQuietly()
        Dim values(MyBase.Rows.Count - 1) As Object
        Dim i As Integer
        For i = 0 To MyBase.Rows.Count - 1
            values(i) = MyBase.Rows(i).Cells(index).Value
        Next
        newCol.Name = oldCol.Name
        newCol.HeaderText = oldCol.HeaderText
        newCol.Width = oldCol.Width
        newCol.Visible = oldCol.Visible
        newCol.ReadOnly = oldCol.ReadOnly
        newCol.DefaultCellStyle = oldCol.DefaultCellStyle.Clone()
        newCol.HeaderCell.Style = oldCol.HeaderCell.Style.Clone()
        Columns.RemoveAt(index)
        Columns.Insert(index, newCol)
        mSettingValue = True
        Try
            For i = 0 To MyBase.Rows.Count - 1
                MyBase.Rows(i).Cells(index).Value = values(i)
            Next
        Finally
            mSettingValue = False
        End Try
    End Sub

    ' Converts value to the column's DataType; returns it unchanged when that fails.
    Private Function ToColumnType(ByVal col As Integer, ByVal value As Object) As Object
        Dim t As Type = Cols(col).DataType
        If t Is Nothing OrElse value Is Nothing OrElse TypeOf value Is DBNull Then Return value
        If value.GetType() Is t Then Return value
        Try
            Return Convert.ChangeType(value, t)
        Catch
            Return value
        End Try
    End Function

    ' ---- Grid model ----

    Public Shadows ReadOnly Property Rows() As RowCollection
    Public ReadOnly Property Cols() As ColumnCollection

    Public Sub SetData(ByVal row As Integer, ByVal col As Integer, ByVal value As Object)
        If row = 0 Then
            Columns(col).HeaderText = Convert.ToString(value)
        Else
            mSettingValue = True
            Try
                MyBase.Rows(row - 1).Cells(col).Value = ToColumnType(col, value)
            Finally
                mSettingValue = False
            End Try
        End If
        RaiseEvent CellChanged(Me, New RowColEventArgs(row, col))
    End Sub

    Public Function GetData(ByVal row As Integer, ByVal col As Integer) As Object
        If row = 0 Then Return Columns(col).HeaderText
        Dim v As Object = MyBase.Rows(row - 1).Cells(col).Value
        If TypeOf v Is DBNull Then Return Nothing
        Return v
    End Function

    ' Cursor row in grid numbering, -1 when there is no current cell.
    Public Property Row() As Integer
        Get
            If CurrentCell Is Nothing Then Return -1
            Return CurrentCell.RowIndex + 1
        End Get
        Set(ByVal value As Integer)
            Try
                If value <= 0 Then
                    CurrentCell = Nothing
                    Exit Property
                End If
                If value > MyBase.Rows.Count Then Exit Property
                Dim c As Integer = -1
                If CurrentCell IsNot Nothing Then c = CurrentCell.ColumnIndex
                If c < 0 OrElse Not Columns(c).Visible Then
                    c = -1
                    Dim i As Integer
                    For i = 0 To Columns.Count - 1
                        If Columns(i).Visible Then
                            c = i
                            Exit For
                        End If
                    Next
                End If
                If c < 0 Then Exit Property
                CurrentCell = MyBase.Rows(value - 1).Cells(c)
                ClearSelection()
                MyBase.Rows(value - 1).Selected = True
            Catch ex As InvalidOperationException
                ' The open edit could not be committed; the cursor stays where it is.
            End Try
        End Set
    End Property

    ' Cursor column, -1 when there is no current cell.
    Public Property Col() As Integer
        Get
            If CurrentCell Is Nothing Then Return -1
            Return CurrentCell.ColumnIndex
        End Get
        Set(ByVal value As Integer)
            If CurrentCell Is Nothing OrElse value < 0 OrElse value >= Columns.Count Then Exit Property
            If Not Columns(value).Visible Then Exit Property
            Try
                Dim r As Integer = CurrentCell.RowIndex
                CurrentCell = MyBase.Rows(r).Cells(value)
                If Not MyBase.Rows(r).Selected Then MyBase.Rows(r).Selected = True
            Catch ex As InvalidOperationException
            End Try
        End Set
    End Property

    ' The editing control while a cell is being edited, otherwise Nothing.
    Public ReadOnly Property Editor() As Control
        Get
            ' Mono's CancelEdit raises no CellEndEdit, so mEditor alone may be stale.
            If Not IsCurrentCellInEditMode Then Return Nothing
            If mEditor IsNot Nothing Then Return mEditor
            Return EditingControl
        End Get
    End Property

    Public Sub FinishEditing()
        If Not IsCurrentCellInEditMode Then Exit Sub
        If RaiseValidateEdit() Then Exit Sub
        mSkipValidate = True
        Try
            EndEdit()
        Finally
            mSkipValidate = False
        End Try
    End Sub

    Public Shadows Sub Sort(ByVal flags As SortFlags, ByVal col As Integer)
        If col < 0 OrElse col >= Columns.Count OrElse MyBase.Rows.Count < 2 Then Exit Sub
        EndEditQuietly()
        ' Only the Descending flag is read here. Other flags such as IgnoreCase have no effect in
        ' this stub, whereas C1FlexGrid applies them. Text is always compared with case-sensitive
        ' current-culture rules.
        MyBase.Sort(New RowComparer(col, (flags And SortFlags.Descending) <> 0))
    End Sub

    Public Sub Clear(ByVal flags As ClearFlags)
        ' Only ClearFlags.UserData does anything in this stub, and it empties each cell's Tag.
        ' Content and Style are ignored, whereas C1FlexGrid clears cell data or cell styles for
        ' those flags.
        If (flags And ClearFlags.UserData) = 0 Then Exit Sub
        Dim r As DataGridViewRow
        Dim c As DataGridViewCell
        For Each r In MyBase.Rows
            For Each c In r.Cells
                c.Tag = Nothing
            Next
        Next
    End Sub

    ' ---- Layout and behaviour properties ----

    ' "count,fixed,...,Columns:0{Width:110;Caption:""Code"";AllowEditing:False;}<tab>1{...}<tab>"
    Public Property ColumnInfo() As String
        Get
            Return mColumnInfo
        End Get
        Set(ByVal value As String)
            mColumnInfo = value
            If value Is Nothing OrElse value = "" Then Exit Property
            Dim p As Integer = value.IndexOf("Columns:")
            Dim head() As String = (If(p >= 0, value.Substring(0, p), value)).Split(","c)
            If IsNumeric(head(0)) Then Cols.Count = CInt(head(0))
            If head.Length > 1 AndAlso IsNumeric(head(1)) Then Cols.Fixed = CInt(head(1))
            If p < 0 Then Exit Property
            Dim entry As String
            For Each entry In value.Substring(p + 8).Split(ControlChars.Tab)
                Dim b As Integer = entry.IndexOf("{"c)
                Dim e As Integer = entry.LastIndexOf("}"c)
                If b < 1 OrElse e < b OrElse Not IsNumeric(entry.Substring(0, b)) Then Continue For
                Dim idx As Integer = CInt(entry.Substring(0, b))
                If idx < 0 OrElse idx >= Columns.Count Then Continue For
                Dim item As String
                For Each item In entry.Substring(b + 1, e - b - 1).Split(";"c)
                    Dim k As Integer = item.IndexOf(":"c)
                    If k < 1 Then Continue For
                    Dim val As String = item.Substring(k + 1).Trim()
                    Try
                        ' Only these six keys are applied, and any other key in an entry is
                        ' skipped without notice. C1FlexGrid restores every column setting saved
                        ' in a ColumnInfo string.
                        Select Case item.Substring(0, k).Trim()
                            Case "Width" : Cols(idx).Width = CInt(val)
                            Case "Caption" : Columns(idx).HeaderText = val.Trim(""""c)
                            Case "AllowEditing" : Columns(idx).ReadOnly = Not CBool(val)
                            Case "Visible" : Columns(idx).Visible = CBool(val)
                            Case "TextAlign"
                                Cols(idx).TextAlign = CType([Enum].Parse(GetType(TextAlignEnum), val), TextAlignEnum)
                            Case "TextAlignFixed"
                                Cols(idx).TextAlignFixed = CType([Enum].Parse(GetType(TextAlignEnum), val), TextAlignEnum)
                        End Select
                    Catch ex As ArgumentException
                        ' Unknown alignment name: ignored.
                    Catch ex As InvalidCastException
                    End Try
                Next
            Next
        End Set
    End Property

    ' Kept and ignored.
    Public Property StyleInfo() As String = ""

    Public Property AllowDragging() As AllowDraggingEnum
        Get
            Return mAllowDragging
        End Get
        Set(ByVal value As AllowDraggingEnum)
            mAllowDragging = value
            ' Any value other than None turns on column reordering only. Rows can never be dragged
            ' in this stub, unlike C1FlexGrid, where Rows or Both lets the user move rows.
            AllowUserToOrderColumns = (value <> AllowDraggingEnum.None)
        End Set
    End Property

    Public Property AllowResizing() As AllowResizingEnum
        Get
            Return mAllowResizing
        End Get
        Set(ByVal value As AllowResizingEnum)
            mAllowResizing = value
            ' Any value other than None makes both columns and rows resizable. C1FlexGrid limits
            ' resizing to columns or rows according to the value.
            AllowUserToResizeColumns = (value <> AllowResizingEnum.None)
            AllowUserToResizeRows = (value <> AllowResizingEnum.None)
        End Set
    End Property

    Public Property AutoResize() As Boolean
        Get
            Return mAutoResize
        End Get
        Set(ByVal value As Boolean)
            mAutoResize = value
            If value Then
                AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
            Else
                AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            End If
        End Set
    End Property

    ''' <summary>
    ''' This stub only stores the value, and Enter keeps the DataGridView behaviour. In C1FlexGrid
    ''' this property decides what the Enter key does.
    ''' </summary>
    Public Property KeyActionEnter() As KeyActionEnum = KeyActionEnum.None

    ' Stored only; header clicks never sort (every column is NotSortable).
    Public Property ShowSort() As Boolean

    Public Shadows Property SelectionMode() As SelectionModeEnum
        Get
            Return mSelectionMode
        End Get
        Set(ByVal value As SelectionModeEnum)
            mSelectionMode = value
            ' Only ListBox changes anything here: it allows several rows to be selected. The base
            ' grid stays in full-row selection for every mode, whereas C1FlexGrid selects cells,
            ' ranges or columns as the mode says.
            MultiSelect = (value = SelectionModeEnum.ListBox)
        End Set
    End Property

    ' ---- DataGridView event plumbing ----

    Private Sub OnGridDataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
        ' An invalid value (for example a combo value not in the list) is never reported.
        e.ThrowException = False
    End Sub

    ' Mono: a combo cell reads BindingContext while its editor is set up; the first read creates
    ' the form's BindingContext, and the grid's rebind on that change ends the edit that is
    ' starting and moves the current cell. This grid is never data bound, so skip the rebind.
    Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
        If DataSource IsNot Nothing Then MyBase.OnBindingContextChanged(e)
    End Sub

    Protected Overrides Sub OnColumnAdded(ByVal e As DataGridViewColumnEventArgs)
        e.Column.SortMode = DataGridViewColumnSortMode.NotSortable
        MyBase.OnColumnAdded(e)
    End Sub

    Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
        Dim a As New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex)
        RaiseEvent BeforeEdit(Me, a)
        If Not a.Cancel Then
            a = New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex)
            RaiseEvent StartEdit(Me, a)
        End If
        If a.Cancel Then e.Cancel = True
        MyBase.OnCellBeginEdit(e)
    End Sub

    Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
        MyBase.OnEditingControlShowing(e)
        UnhookEditor()
        mEditor = e.Control
        Dim r As Integer = -1
        Dim c As Integer = -1
        If CurrentCell IsNot Nothing Then
            r = CurrentCell.RowIndex + 1
            c = CurrentCell.ColumnIndex
        End If
        RaiseEvent SetupEditor(Me, New RowColEventArgs(r, c))
        If mEditor Is Nothing Then Exit Sub
        AddHandler mEditor.MouseDown, AddressOf OnEditorMouseDown
        If TypeOf mEditor Is ComboBox Then
            AddHandler CType(mEditor, ComboBox).SelectedIndexChanged, AddressOf OnEditorChanged
        Else
            AddHandler mEditor.TextChanged, AddressOf OnEditorChanged
        End If
    End Sub

    Private Sub UnhookEditor()
        If mEditor Is Nothing Then Exit Sub
        RemoveHandler mEditor.MouseDown, AddressOf OnEditorMouseDown
        If TypeOf mEditor Is ComboBox Then
            RemoveHandler CType(mEditor, ComboBox).SelectedIndexChanged, AddressOf OnEditorChanged
        Else
            RemoveHandler mEditor.TextChanged, AddressOf OnEditorChanged
        End If
        mEditor = Nothing
    End Sub

    Private Sub OnEditorChanged(ByVal sender As Object, ByVal e As EventArgs)
        If IsCurrentCellInEditMode Then RaiseEvent ChangeEdit(Me, EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
        UnhookEditor()
        MyBase.OnCellEndEdit(e)
    End Sub

    ' Raises ValidateEdit for the current cell; True when a handler cancelled.
    Private Function RaiseValidateEdit() As Boolean
        Dim a As New ValidateEditEventArgs(CurrentCell.RowIndex + 1, CurrentCell.ColumnIndex)
        RaiseEvent ValidateEdit(Me, a)
        Return a.Cancel
    End Function

    Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
        If Not mSkipValidate AndAlso IsCurrentCellInEditMode AndAlso CurrentCell IsNot Nothing Then
            If RaiseValidateEdit() Then e.Cancel = True
        End If
        MyBase.OnCellValidating(e)
    End Sub

    Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnCellValueChanged(e)
        If mSettingValue OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        Dim cell As DataGridViewCell = MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex)
        Dim v As Object = ToColumnType(e.ColumnIndex, cell.Value)
        If v IsNot cell.Value Then
            mSettingValue = True
            Try
                cell.Value = v
            Finally
                mSettingValue = False
            End Try
        End If
        RaiseEvent CellChanged(Me, New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex))
    End Sub

    ' DoubleClick is raised once per double click on a cell, even where the base grid does not.
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        mDoubleClickSeen = False
        mLastDownTime = Environment.TickCount
        mLastDownPos = MousePosition
        MyBase.OnMouseDown(e)
    End Sub

    ' A click on the current cell opens the editor, so the second click of a double click
    ' lands in the editor: treat it as a double click on the grid.
    Private Sub OnEditorMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Environment.TickCount - mLastDownTime > SystemInformation.DoubleClickTime Then Exit Sub
        Dim p As Drawing.Point = MousePosition
        If Math.Abs(p.X - mLastDownPos.X) > SystemInformation.DoubleClickSize.Width OrElse _
            Math.Abs(p.Y - mLastDownPos.Y) > SystemInformation.DoubleClickSize.Height Then Exit Sub
        mLastDownTime = Environment.TickCount - SystemInformation.DoubleClickTime - 1
        OnDoubleClick(EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
        mDoubleClickSeen = True
        MyBase.OnDoubleClick(e)
    End Sub

    Protected Overrides Sub OnCellMouseDoubleClick(ByVal e As DataGridViewCellMouseEventArgs)
        MyBase.OnCellMouseDoubleClick(e)
        If Not mDoubleClickSeen Then OnDoubleClick(EventArgs.Empty)
    End Sub

    ' Sorts data rows on one column: numbers as numbers, everything else as text.
    Private Class RowComparer
        Implements System.Collections.IComparer

        Private ReadOnly mCol As Integer
        Private ReadOnly mDescending As Boolean

        Public Sub New(ByVal col As Integer, ByVal descending As Boolean)
            mCol = col
            mDescending = descending
        End Sub

        Private Shared Function IsNumber(ByVal v As Object) As Boolean
            Return TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short OrElse _
                TypeOf v Is Byte OrElse TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal
        End Function

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim rx As DataGridViewRow = CType(x, DataGridViewRow)
            Dim ry As DataGridViewRow = CType(y, DataGridViewRow)
            Dim a As Object = rx.Cells(mCol).Value
            Dim b As Object = ry.Cells(mCol).Value
            If TypeOf a Is DBNull Then a = Nothing
            If TypeOf b Is DBNull Then b = Nothing
            Dim result As Integer
            If a Is Nothing OrElse b Is Nothing Then
                result = If(a Is Nothing, 0, 1) - If(b Is Nothing, 0, 1)
            ElseIf IsNumber(a) AndAlso IsNumber(b) Then
                result = Convert.ToDouble(a).CompareTo(Convert.ToDouble(b))
            ElseIf IsNumber(a) <> IsNumber(b) Then
                result = If(IsNumber(a), -1, 1)
            Else
                result = String.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture)
            End If
            If mDescending Then result = -result
            If result = 0 Then result = rx.Index.CompareTo(ry.Index)
            Return result
        End Function
    End Class
End Class
