' Stand-in for ObjectListView (BrightIdeasSoftware): a ListView that lists model objects, one column per
' model property, with a row filter and a row formatter.
Imports System.ComponentModel

Namespace BrightIdeasSoftware

    ''' <summary>Lets a model's row be listed when the predicate returns True.</summary>
    Public Class ModelFilter
        Private ReadOnly _predicate As Predicate(Of Object)

        Public Sub New(predicate As Predicate(Of Object))
            _predicate = predicate
        End Sub

        Public Function Filter(modelObject As Object) As Boolean
            Return _predicate(modelObject)
        End Function
    End Class

    Public Delegate Sub RowFormatterDelegate(olvItem As OLVListItem)

    ''' <summary>A column showing the model's property named AspectName.</summary>
    Public Class OLVColumn
        Inherits ColumnHeader

        Public Property AspectName As String
        Public Property CellPadding As Rectangle?
        Public Property Sortable As Boolean = True
        Public Property FillsFreeSpace As Boolean
        Public Property MinimumWidth As Integer = -1
        Public Property MaximumWidth As Integer = -1

        Public Function GetStringValue(model As Object) As String
            If String.IsNullOrEmpty(AspectName) OrElse model Is Nothing Then Return ""
            Dim p = model.GetType().GetProperty(AspectName)
            Dim v = If(p Is Nothing, Nothing, p.GetValue(model, Nothing))
            Return If(v Is Nothing, "", v.ToString())
        End Function

        ''' <summary>The width kept within MinimumWidth and MaximumWidth (-1 for no limit).</summary>
        Friend Function Clamp(w As Integer) As Integer
            If MaximumWidth >= 0 Then w = Math.Min(w, MaximumWidth)
            If MinimumWidth >= 0 Then w = Math.Max(w, MinimumWidth)
            Return w
        End Function
    End Class

    Public Class OLVListItem
        Inherits ListViewItem

        Public ReadOnly Property RowObject As Object

        Public Sub New(rowObject As Object)
            _RowObject = rowObject
        End Sub
    End Class

    Public Class ObjectListView
        Inherits ListView
        Implements ISupportInitialize

        Private ReadOnly _objects As New List(Of Object)
        Private _filter As ModelFilter
        Private _useFiltering As Boolean
        Private _fitting As Boolean

        Public ReadOnly Property AllColumns As New List(Of OLVColumn)
        Public Property RowFormatter As RowFormatterDelegate
        Public Property SortGroupItemsByPrimaryColumn As Boolean = True

        Public Sub New()
            View = View.Details
        End Sub

        Public Property ModelFilter As ModelFilter
            Get
                Return _filter
            End Get
            Set(value As ModelFilter)
                _filter = value : BuildList()
            End Set
        End Property

        Public Property UseFiltering As Boolean
            Get
                Return _useFiltering
            End Get
            Set(value As Boolean)
                _useFiltering = value : BuildList()
            End Set
        End Property

        Public Sub AddObject(modelObject As Object)
            AddObjects({modelObject})
        End Sub

        Public Sub AddObjects(modelObjects As IEnumerable)
            BeginUpdate()
            For Each m In modelObjects
                _objects.Add(m)
                AddRow(m)
            Next
            EndUpdate()
        End Sub

        Public Sub ClearObjects()
            _objects.Clear()
            Items.Clear()
        End Sub

        ''' <summary>Lists the model unless the filter refuses it: one subitem per column, in column order, then the row formatter.</summary>
        Private Sub AddRow(m As Object)
            If _useFiltering AndAlso _filter IsNot Nothing AndAlso Not _filter.Filter(m) Then Return
            Dim item As New OLVListItem(m)
            For i = 0 To Columns.Count - 1
                Dim c = TryCast(Columns(i), OLVColumn)
                Dim t = If(c Is Nothing, "", c.GetStringValue(m))
                If i = 0 Then item.Text = t Else item.SubItems.Add(t)
            Next
            If RowFormatter IsNot Nothing Then RowFormatter.Invoke(item)
            Items.Add(item)
        End Sub

        ''' <summary>Lists every model again, as the filter now says.</summary>
        Private Sub BuildList()
            BeginUpdate()
            Items.Clear()
            For Each m In _objects
                AddRow(m)
            Next
            EndUpdate()
        End Sub

        ''' <summary>Gives the FillsFreeSpace columns the width the others leave, and keeps every column within its limits.</summary>
        Private Sub FitColumns()
            If _fitting OrElse View <> View.Details Then Return
            _fitting = True
            Dim cols = Columns.OfType(Of OLVColumn)().ToList()
            Dim fillers = cols.Where(Function(c) c.FillsFreeSpace).ToList()
            ' Room is left for the vertical scroll bar, which Mono's list counts in its client area.
            Dim free = ClientSize.Width - SystemInformation.VerticalScrollBarWidth - Columns.Cast(Of ColumnHeader)().Where(Function(c) Not fillers.Contains(c)).Sum(Function(c) c.Width)
            For Each c In cols
                Dim w = c.Clamp(If(c.FillsFreeSpace, free \ fillers.Count, c.Width))
                If w <> c.Width Then c.Width = w
            Next
            _fitting = False
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            FitColumns()
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(e As ColumnWidthChangedEventArgs)
            MyBase.OnColumnWidthChanged(e)
            FitColumns()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            FitColumns()
        End Sub
    End Class

End Namespace
