' Stand-in for ObjectListView (namespace BrightIdeasSoftware), which no package registry serves.
' Own code, written from this program's calls only: a FastObjectListView is a details ListView whose
' rows are model objects. Columns (OLVColumn) show AspectName or AspectGetter values, the first
' column shows the ImageGetter image, rows can be filtered (ModelFilter, TextMatchFilter), sorted
' by a column, searched (FindMatchingRow), checked through BooleanCheckStateGetter/Putter, shown
' with a cell tooltip (CellToolTipShowing) and dragged between lists (ModelCanDrop, ModelDropped).
' Header styles, overlays and renderers other than FlagRenderer only keep the values they get.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

Namespace BrightIdeasSoftware

    Public Delegate Function AspectGetterDelegate(rowObject As Object) As Object
    Public Delegate Function ImageGetterDelegate(rowObject As Object) As Object
    Public Delegate Sub RowFormatterDelegate(olvItem As OLVListItem)
    Public Delegate Function BooleanCheckStateGetterDelegate(rowObject As Object) As Boolean
    Public Delegate Function BooleanCheckStatePutterDelegate(rowObject As Object, newValue As Boolean) As Boolean

    Public Enum DropTargetLocation
        None
        Background
        Item
        AboveItem
        BelowItem
    End Enum

    Public Class OLVColumn
        Inherits ColumnHeader

        Public Property AspectName As String
        Public Property AspectGetter As AspectGetterDelegate
        Public Property AspectToStringFormat As String
        Public Property ImageGetter As ImageGetterDelegate
        Public Property ImageAspectName As String
        Public Property Renderer As BaseRenderer
        Public Property FillsFreeSpace As Boolean
        Public Property HeaderFont As Font
        Public Property HeaderForeColor As Color
        Public Property HeaderFormatStyle As HeaderFormatStyle
        Public Property HeaderTextAlign As HorizontalAlignment
        Public Property IsEditable As Boolean
        Public Property IsHeaderVertical As Boolean
        Public Property IsVisible As Boolean = True
        Public Property MaximumWidth As Integer = -1
        Public Property MinimumWidth As Integer = -1
        Public Property UseInitialLetterForGroup As Boolean

        Public Function GetValue(rowObject As Object) As Object
            If AspectGetter IsNot Nothing Then Return AspectGetter.Invoke(rowObject)
            Return ReadAspect(rowObject, AspectName)
        End Function

        Public Function GetStringValue(rowObject As Object) As String
            Dim value = GetValue(rowObject)
            Dim flags = TryCast(Renderer, FlagRenderer)
            If flags IsNot Nothing Then Return flags.Describe(value)
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If Not String.IsNullOrEmpty(AspectToStringFormat) Then Return String.Format(AspectToStringFormat, value)
            Return value.ToString()
        End Function

        Friend Function GetImage(rowObject As Object) As Object
            If ImageGetter IsNot Nothing Then Return ImageGetter.Invoke(rowObject)
            Return ReadAspect(rowObject, ImageAspectName)
        End Function

        ''' <summary>Reads a property or field path such as "Name" or "Sat.Name", in any letter case.</summary>
        Friend Shared Function ReadAspect(target As Object, path As String) As Object
            If String.IsNullOrEmpty(path) Then Return Nothing
            Const flags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
            For Each part In path.Split("."c)
                If target Is Nothing Then Return Nothing
                Dim p = target.GetType().GetProperty(part, flags)
                If p IsNot Nothing Then
                    target = p.GetValue(target, Nothing)
                Else
                    Dim f = target.GetType().GetField(part, flags)
                    If f Is Nothing Then Return Nothing
                    target = f.GetValue(target)
                End If
            Next
            Return target
        End Function
    End Class

    Public Class OLVListItem
        Inherits ListViewItem

        Public Sub New(model As Object)
            RowObject = model
        End Sub

        Public Property RowObject As Object
    End Class

    Public Class BaseRenderer
    End Class

    ''' <summary>Shows the names of the bits set in an integer value, e.g. &amp;H12 as "TV, HD".</summary>
    Public Class FlagRenderer
        Inherits BaseRenderer

        Private ReadOnly _flags As New List(Of KeyValuePair(Of Integer, String))

        Public Sub Add(key As Object, imageSelector As Object)
            _flags.Add(New KeyValuePair(Of Integer, String)(CInt(key), CStr(imageSelector)))
        End Sub

        Friend Function Describe(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Dim bits = CInt(value)
            Return String.Join(", ", _flags.Where(Function(f) (bits And f.Key) = f.Key).Select(Function(f) f.Value))
        End Function
    End Class

    Public Class TreeListView
        Public Class TreeRenderer
            Inherits BaseRenderer
        End Class
    End Class

    Public Class HeaderStateStyle
        Public Property BackColor As Color
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property FrameColor As Color
        Public Property FrameWidth As Single
    End Class

    Public Class HeaderFormatStyle
        Inherits Component

        Public Property Hot As New HeaderStateStyle
        Public Property Normal As New HeaderStateStyle
        Public Property Pressed As New HeaderStateStyle
    End Class

    Public Class TextOverlay
        Public Property Text As String = ""
        Public Property Font As Font
        Public Property TextColor As Color
        Public Property Alignment As ContentAlignment = ContentAlignment.BottomRight
    End Class

    Public Class BillboardOverlay
        Public Property BorderWidth As Single
        Public Property TextColor As Color
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property Font As Font
    End Class

    Public Class ToolTipControl
        Public Enum StandardIcons
            None
            Info
            Warning
            [Error]
        End Enum
    End Class

    Public Interface IModelFilter
        Function Filter(modelObject As Object) As Boolean
    End Interface

    ''' <summary>Keeps the rows where any shown column contains the text, in any letter case.</summary>
    Public Class TextMatchFilter
        Implements IModelFilter

        Private ReadOnly _list As FastObjectListView
        Private ReadOnly _text As String

        Public Sub New(olv As FastObjectListView, text As String)
            _list = olv
            _text = text
        End Sub

        Public Function Filter(modelObject As Object) As Boolean Implements IModelFilter.Filter
            For Each col In _list.Columns.OfType(Of OLVColumn)()
                If col.GetStringValue(modelObject).IndexOf(_text, StringComparison.CurrentCultureIgnoreCase) >= 0 Then Return True
            Next
            Return False
        End Function
    End Class

    Public Class CellEventArgs
        Inherits EventArgs

        Public Property ListView As FastObjectListView
        Public Property RowIndex As Integer
        Public Property ColumnIndex As Integer
        Public Property Model As Object
    End Class

    Public Class ToolTipShowingEventArgs
        Inherits CellEventArgs

        Public Property Text As String
        Public Property Title As String
        Public Property Font As Font
        Public Property IsBalloon As Boolean
        Public Property StandardIcon As ToolTipControl.StandardIcons
    End Class

    Public Class ItemsRemovingEventArgs
        Inherits CancelEventArgs

        Public Property ObjectsToRemove As IList

        Public Property Canceled As Boolean
            Get
                Return Cancel
            End Get
            Set(value As Boolean)
                Cancel = value
            End Set
        End Property
    End Class

    Public Class ModelDropEventArgs
        Inherits EventArgs

        Public Property ListView As FastObjectListView
        Public Property SourceListView As FastObjectListView
        Public Property SourceModels As IList
        Public Property TargetModel As Object
        Public Property DropTargetIndex As Integer = -1
        Public Property DropTargetLocation As DropTargetLocation
        Public Property Effect As DragDropEffects
        Public Property InfoMessage As String
        Public Property Handled As Boolean
    End Class

    Public Interface IDragSource
    End Interface

    Public Class SimpleDragSource
        Implements IDragSource
    End Class

    Public Interface IDropSink
    End Interface

    Public Class SimpleDropSink
        Implements IDropSink

        Public Property CanDropOnItem As Boolean = True
        Public Property AcceptExternal As Boolean
        Public Property Billboard As New BillboardOverlay
    End Class

    ''' <summary>A drop sink that, when the drop is not handled, moves the dragged rows to the drop point.</summary>
    Public Class RearrangingDropSink
        Inherits SimpleDropSink
    End Class

    Public Class FastObjectListView
        Inherits ListView
        Implements ISupportInitialize

        ''' <summary>The list and rows being dragged; drags only happen inside this program.</summary>
        Private Shared s_dragSource As FastObjectListView
        Private Shared s_dragModels As IList

        Private _objects As New List(Of Object)
        Private _modelFilter As IModelFilter
        Private _dropSink As IDropSink
        Private _sortOrder As SortOrder = SortOrder.None
        Private _building As Boolean
        Private ReadOnly _tip As New ToolTip
        Private _tipCell As Point = New Point(-1, -1)

        Public Event SelectionChanged As EventHandler
        Public Event ModelCanDrop As EventHandler(Of ModelDropEventArgs)
        Public Event ModelDropped As EventHandler(Of ModelDropEventArgs)
        Public Event ItemsRemoving As EventHandler(Of ItemsRemovingEventArgs)
        Public Event CellToolTipShowing As EventHandler(Of ToolTipShowingEventArgs)

        Public Sub New()
            View = View.Details
            FullRowSelect = True
            MyBase.ShowGroups = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property AllColumns As New List(Of OLVColumn)
        Public Property AlternateRowBackColor As Color = Color.Empty
        Public Property UseAlternatingBackColors As Boolean
        Public Property HasCollapsibleGroups As Boolean
        Public Property HeaderFont As Font
        Public Property HeaderFormatStyle As HeaderFormatStyle
        Public Property HeaderMaximumHeight As Integer
        Public Property HeaderUsesThemes As Boolean
        Public Property HeaderWordWrap As Boolean
        Public Property ShowImagesOnSubItems As Boolean
        Public Property UseTranslucentSelection As Boolean
        Public Property SelectColumnsOnRightClick As Boolean
        Public Property UseCustomSelectionColors As Boolean
        Public Property HighlightBackgroundColor As Color
        Public Property UseFiltering As Boolean
        Public Property CheckedAspectName As String
        Public Property DefaultRenderer As BaseRenderer
        Public Property OverlayText As New TextOverlay
        Public Property PrimarySortColumn As OLVColumn
        Public Property RowFormatter As RowFormatterDelegate
        Public Property BooleanCheckStateGetter As BooleanCheckStateGetterDelegate
        Public Property BooleanCheckStatePutter As BooleanCheckStatePutterDelegate
        Public Property DragSource As IDragSource
        ''' <summary>Kept only: rows are real ListView items here.</summary>
        Public Shadows Property VirtualMode As Boolean
        ''' <summary>Kept only: rows are never grouped.</summary>
        Public Shadows Property ShowGroups As Boolean
        ''' <summary>Kept only: rows keep the order of their objects until a column header is clicked.</summary>
        Public Shadows Property Sorting As SortOrder

        Public Property DropSink As IDropSink
            Get
                Return _dropSink
            End Get
            Set(value As IDropSink)
                _dropSink = value
                AllowDrop = value IsNot Nothing
            End Set
        End Property

        Public Property IsSimpleDragSource As Boolean
            Get
                Return DragSource IsNot Nothing
            End Get
            Set(value As Boolean)
                DragSource = If(value, If(DragSource, New SimpleDragSource), Nothing)
            End Set
        End Property

        Public Property IsSimpleDropSink As Boolean
            Get
                Return DropSink IsNot Nothing
            End Get
            Set(value As Boolean)
                DropSink = If(value, If(DropSink, New SimpleDropSink), Nothing)
            End Set
        End Property

        Public Property ModelFilter As IModelFilter
            Get
                Return _modelFilter
            End Get
            Set(value As IModelFilter)
                _modelFilter = value
                BuildList(True)
            End Set
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Objects As IEnumerable
            Get
                Return _objects
            End Get
        End Property

        Public Sub SetObjects(collection As IEnumerable)
            _objects = If(collection Is Nothing, New List(Of Object), collection.Cast(Of Object)().ToList())
            BuildList(False)
        End Sub

        Public Sub ClearObjects()
            SetObjects(Nothing)
        End Sub

        ''' <summary>Shows the current values of the objects again, keeping the selection.</summary>
        Public Overrides Sub Refresh()
            BuildList(True)
            MyBase.Refresh()
        End Sub

        Public Function GetItem(index As Integer) As OLVListItem
            Return CType(Items(index), OLVListItem)
        End Function

        Public Function GetColumn(index As Integer) As OLVColumn
            Return CType(Columns(index), OLVColumn)
        End Function

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property SelectedObjects As IList
            Get
                Return New ArrayList((From i As Integer In SelectedIndices Select GetItem(i).RowObject).ToList())
            End Get
            Set(value As IList)
                SelectedIndices.Clear()
                If value Is Nothing Then Return
                For Each item As OLVListItem In Items
                    If value.Contains(item.RowObject) Then item.Selected = True
                Next
            End Set
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property SelectedObject As Object
            Get
                Return If(SelectedItem Is Nothing, Nothing, SelectedItem.RowObject)
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property SelectedItem As OLVListItem
            Get
                Return If(SelectedIndices.Count = 0, Nothing, GetItem(SelectedIndices(0)))
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property SelectedIndex As Integer
            Get
                Return If(SelectedIndices.Count = 0, -1, SelectedIndices(0))
            End Get
            Set(value As Integer)
                SelectedIndices.Clear()
                If value >= 0 AndAlso value < Items.Count Then
                    Items(value).Selected = True
                    Items(value).Focused = True
                End If
            End Set
        End Property

        Public Sub SelectAll()
            For Each item As ListViewItem In Items
                item.Selected = True
            Next
        End Sub

        Public Sub DeselectAll()
            SelectedIndices.Clear()
        End Sub

        ''' <summary>The first row from start on, going down or up, whose PrimarySortColumn text
        ''' begins with the given text; -1 when there is none.</summary>
        Public Function FindMatchingRow(text As String, start As Integer, direction As SearchDirectionHint) As Integer
            Dim col = If(PrimarySortColumn, GetColumn(0))
            Dim stepBy = If(direction = SearchDirectionHint.Up, -1, 1)
            Dim i = start
            While i >= 0 AndAlso i < Items.Count
                If col.GetStringValue(GetItem(i).RowObject).StartsWith(text, StringComparison.CurrentCultureIgnoreCase) Then Return i
                i += stepBy
            End While
            Return -1
        End Function

        ''' <summary>Rebuilds the rows from the objects, through the filter and the sort column.</summary>
        Private Sub BuildList(keepSelection As Boolean)
            Dim selected = SelectedObjects
            Dim shown = _objects.Where(Function(o) _modelFilter Is Nothing OrElse _modelFilter.Filter(o)).ToList()
            If PrimarySortColumn IsNot Nothing AndAlso _sortOrder <> SortOrder.None Then
                Dim col = PrimarySortColumn
                Dim keyed = shown.Select(Function(o) New With {.Model = o, .Key = col.GetValue(o)})
                Dim sorted = If(_sortOrder = SortOrder.Ascending,
                                keyed.OrderBy(Function(k) k.Key, New ValueComparer),
                                keyed.OrderByDescending(Function(k) k.Key, New ValueComparer))
                shown = sorted.Select(Function(k) k.Model).ToList()
            End If
            _building = True
            BeginUpdate()
            Try
                Items.Clear()
                Dim rows = shown.Select(Function(o, i) MakeItem(o, i)).ToArray()
                Items.AddRange(rows)
                If keepSelection Then
                    For Each item In rows
                        If selected.Contains(item.RowObject) Then item.Selected = True
                    Next
                End If
            Finally
                EndUpdate()
                _building = False
            End Try
            If selected.Count <> SelectedIndices.Count Then RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Private Function MakeItem(model As Object, index As Integer) As OLVListItem
            Dim item As New OLVListItem(model)
            For c = 0 To Columns.Count - 1
                Dim col = TryCast(Columns(c), OLVColumn)
                Dim text = If(col Is Nothing, "", col.GetStringValue(model))
                ' A ListView draws no image in a sub-item: an image named by a key shows that key.
                If c > 0 AndAlso text = "" AndAlso col IsNot Nothing AndAlso TypeOf col.GetImage(model) Is String Then text = CStr(col.GetImage(model))
                If c = 0 Then item.Text = text Else item.SubItems.Add(text)
            Next
            Dim first = If(Columns.Count > 0, TryCast(Columns(0), OLVColumn), Nothing)
            Dim image = If(first Is Nothing, Nothing, first.GetImage(model))
            If TypeOf image Is Integer Then item.ImageIndex = CInt(image)
            If TypeOf image Is String Then item.ImageKey = CStr(image)
            If UseAlternatingBackColors AndAlso index Mod 2 = 1 Then item.BackColor = AlternateRowBackColor
            If BooleanCheckStateGetter IsNot Nothing Then item.Checked = BooleanCheckStateGetter.Invoke(model)
            If RowFormatter IsNot Nothing Then RowFormatter.Invoke(item)
            Return item
        End Function

        ''' <summary>Orders column values of any type: numbers as numbers, the rest as text.</summary>
        Private Class ValueComparer
            Implements IComparer(Of Object)

            Public Function Compare(x As Object, y As Object) As Integer Implements IComparer(Of Object).Compare
                If x Is Nothing OrElse y Is Nothing Then Return If(x Is Nothing, 0, 1) - If(y Is Nothing, 0, 1)
                If x.GetType() Is y.GetType() AndAlso TypeOf x Is IComparable Then Return CType(x, IComparable).CompareTo(y)
                Return String.Compare(x.ToString(), y.ToString(), StringComparison.CurrentCultureIgnoreCase)
            End Function
        End Class

        Protected Overrides Sub OnColumnClick(e As ColumnClickEventArgs)
            MyBase.OnColumnClick(e)
            Dim col = TryCast(Columns(e.Column), OLVColumn)
            If col Is Nothing Then Return
            _sortOrder = If(col Is PrimarySortColumn AndAlso _sortOrder = SortOrder.Ascending, SortOrder.Descending, SortOrder.Ascending)
            PrimarySortColumn = col
            BuildList(True)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not _building Then RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnItemChecked(e As ItemCheckedEventArgs)
            MyBase.OnItemChecked(e)
            Dim item = TryCast(e.Item, OLVListItem)
            If Not _building AndAlso item IsNot Nothing AndAlso BooleanCheckStatePutter IsNot Nothing Then
                BooleanCheckStatePutter.Invoke(item.RowObject, item.Checked)
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim hit = HitTest(e.Location)
            Dim cell = If(hit.Item Is Nothing, New Point(-1, -1), New Point(hit.Item.SubItems.IndexOf(hit.SubItem), hit.Item.Index))
            If cell = _tipCell Then Return
            _tipCell = cell
            _tip.Hide(Me)
            If hit.Item Is Nothing Then Return
            Dim args As New ToolTipShowingEventArgs With {.ListView = Me, .RowIndex = cell.Y, .ColumnIndex = cell.X,
                                                          .Model = GetItem(cell.Y).RowObject}
            RaiseEvent CellToolTipShowing(Me, args)
            If String.IsNullOrEmpty(args.Text) Then Return
            _tip.IsBalloon = args.IsBalloon
            _tip.ToolTipTitle = If(args.Title, "")
            _tip.ToolTipIcon = CType(args.StandardIcon, ToolTipIcon)
            _tip.Show(args.Text, Me, e.X + 12, e.Y + 18, 10000)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            _tipCell = New Point(-1, -1)
            _tip.Hide(Me)
        End Sub

        Protected Overrides Sub OnItemDrag(e As ItemDragEventArgs)
            MyBase.OnItemDrag(e)
            If DragSource Is Nothing OrElse SelectedIndices.Count = 0 Then Return
            s_dragSource = Me
            s_dragModels = SelectedObjects
            Try
                DoDragDrop(New DataObject(DataFormats.Text, Name), DragDropEffects.Move Or DragDropEffects.Copy)
            Finally
                s_dragSource = Nothing
                s_dragModels = Nothing
            End Try
        End Sub

        Protected Overrides Sub OnDragEnter(e As DragEventArgs)
            MyBase.OnDragEnter(e)
            e.Effect = CanDrop(e).Effect
        End Sub

        Protected Overrides Sub OnDragOver(e As DragEventArgs)
            MyBase.OnDragOver(e)
            e.Effect = CanDrop(e).Effect
        End Sub

        Protected Overrides Sub OnDragDrop(e As DragEventArgs)
            MyBase.OnDragDrop(e)
            Dim args = CanDrop(e)
            _tip.Hide(Me)
            If args.Effect = DragDropEffects.None Then Return
            args.Handled = False
            RaiseEvent ModelDropped(Me, args)
            If Not args.Handled AndAlso TypeOf DropSink Is RearrangingDropSink AndAlso args.SourceListView Is Me Then MoveObjects(args)
        End Sub

        ''' <summary>Works out the drop target under the pointer and asks ModelCanDrop whether the
        ''' rows may go there. Rows from another list need AcceptExternal.</summary>
        Private Function CanDrop(e As DragEventArgs) As ModelDropEventArgs
            Dim args As New ModelDropEventArgs With {.ListView = Me, .SourceListView = s_dragSource, .SourceModels = s_dragModels}
            If s_dragSource Is Nothing OrElse DropSink Is Nothing Then Return args
            Dim pt = PointToClient(New Point(e.X, e.Y))
            Dim item = HitTest(pt).Item
            If item Is Nothing AndAlso Items.Count > 0 AndAlso pt.Y >= Items(Items.Count - 1).Bounds.Bottom Then
                item = Items(Items.Count - 1)
                args.DropTargetLocation = DropTargetLocation.BelowItem
            ElseIf item Is Nothing Then
                args.DropTargetLocation = DropTargetLocation.Background
            Else
                Dim b = item.Bounds
                Dim sink = TryCast(DropSink, SimpleDropSink)
                If sink IsNot Nothing AndAlso sink.CanDropOnItem AndAlso pt.Y > b.Top + b.Height \ 3 AndAlso pt.Y < b.Bottom - b.Height \ 3 Then
                    args.DropTargetLocation = DropTargetLocation.Item
                Else
                    args.DropTargetLocation = If(pt.Y < b.Top + b.Height \ 2, DropTargetLocation.AboveItem, DropTargetLocation.BelowItem)
                End If
            End If
            If item IsNot Nothing Then
                args.DropTargetIndex = item.Index
                args.TargetModel = CType(item, OLVListItem).RowObject
            End If
            Dim external = TryCast(DropSink, SimpleDropSink)
            args.Effect = If(s_dragSource Is Me OrElse (external IsNot Nothing AndAlso external.AcceptExternal), DragDropEffects.Move, DragDropEffects.None)
            RaiseEvent ModelCanDrop(Me, args)
            If args.Effect = DragDropEffects.None AndAlso Not String.IsNullOrEmpty(args.InfoMessage) Then
                _tip.Show(args.InfoMessage.Trim(), Me, pt.X + 16, pt.Y + 16, 3000)
            End If
            Return args
        End Function

        ''' <summary>The rearranging drop that nobody handled: the dragged rows move to the drop point.</summary>
        Private Sub MoveObjects(args As ModelDropEventArgs)
            Dim removing As New ItemsRemovingEventArgs With {.ObjectsToRemove = args.SourceModels}
            RaiseEvent ItemsRemoving(Me, removing)
            If removing.Canceled Then Return
            For Each model In args.SourceModels
                _objects.Remove(model)
            Next
            Dim at = If(args.TargetModel Is Nothing, _objects.Count, _objects.IndexOf(args.TargetModel))
            If at < 0 Then at = _objects.Count
            If args.DropTargetLocation = DropTargetLocation.BelowItem AndAlso at < _objects.Count Then at += 1
            _objects.InsertRange(at, args.SourceModels.Cast(Of Object)())
            BuildList(False)
            SelectedObjects = args.SourceModels
        End Sub
    End Class

End Namespace
