' Stands in for the grid library that src/ imports, which can't be had here: WinForms'
' DataGridView, filled from the DataTable's DataView, does the real work.
Namespace Syncfusion.Windows.Forms.Grid

    Public Class GridCutPasteEventArgs
        Inherits EventArgs

        Public Property Handled As Boolean
    End Class

    Public Enum GridBorderStyle
        Solid
    End Enum

    Public Enum GridBorderWeight
        Thin
    End Enum

    Public Class GridBorder
        Public ReadOnly Property Style As GridBorderStyle
        Public ReadOnly Property Color As Color
        Public ReadOnly Property Weight As GridBorderWeight

        Public Sub New(ByVal style As GridBorderStyle, ByVal color As Color)
            Me.Style = style
            Me.Color = color
        End Sub

        Public Sub New(ByVal style As GridBorderStyle, ByVal color As Color, ByVal weight As GridBorderWeight)
            Me.New(style, color)
            Me.Weight = weight
        End Sub
    End Class

    Public Class GridStyleInfo
        Public ReadOnly Property Font As New GridFontInfo()
        Public ReadOnly Property Borders As New GridBordersInfo()
        Public Property TextColor As Color
        Public Property Interior As Syncfusion.Drawing.BrushInfo
        Public Property CellType As String
    End Class

    Public Class GridFontInfo
        Public Property Facename As String
        Public Property Bold As Boolean
    End Class

    Public Class GridBordersInfo
        Public Property Top As GridBorder
        Public Property Bottom As GridBorder
        Public Property Right As GridBorder
    End Class

End Namespace

Namespace Syncfusion.Windows.Forms.Grid.Grouping

    ''' <summary>
    ''' A DataGridView that shows the DataTable given as its DataSource.
    ''' </summary>
    Public Class GridGroupingControl
        Inherits DataGridView

        Public ReadOnly Property TableDescriptor As GridTableDescriptor
        Public ReadOnly Property TableOptions As GridTableOptions
        Public ReadOnly Property TableModel As New GridTableModel()
        Public ReadOnly Property Table As Syncfusion.Grouping.Table
        Public ReadOnly Property TopLevelGroupOptions As New GridGroupOptions()
        Public ReadOnly Property ChildGroupOptions As New GridGroupOptions()
        Public Property GridVisualStyles As GridVisualStyles
        Public Property GridOfficeScrollBars As OfficeScrollBars

        Private view As DataView
        Private updating As Boolean

        Public Sub New()
            TableDescriptor = New GridTableDescriptor(Me)
            TableOptions = New GridTableOptions(Me)
            Table = New Syncfusion.Grouping.Table(Me)
            AllowUserToAddRows = False
        End Sub

        ' Mono's DataGridView loses what is typed into the new row, bound or not, so the grid is
        ' filled here with the rows of the DataTable's view, each row's Tag holding its DataRow.
        Public Shadows Property DataSource As DataTable
            Get
                Return view?.Table
            End Get
            Set(ByVal value As DataTable)
                view = value.DefaultView
                For Each column As DataColumn In value.Columns
                    Columns.Add(column.ColumnName, column.ColumnName)
                Next
                AddHandler view.ListChanged, Sub() ShowRecords()
                ShowRecords()
            End Set
        End Property

        ' Shows the view's rows in its order, then the new-record row where AllowNew is True; the
        ' current row keeps its record. A value that the user types is shown already.
        Friend Sub ShowRecords()
            If updating OrElse view Is Nothing Then
                Return
            End If
            Dim current As Object = CurrentRow?.Tag
            Dim column As Integer = If(CurrentCell Is Nothing, 0, CurrentCell.ColumnIndex)
            ' An edit left open would be written to whichever row next stands in its place.
            CancelEdit()
            updating = True
            Rows.Clear()
            For Each record As DataRowView In view
                Rows(Rows.Add(record.Row.ItemArray)).Tag = record.Row
            Next
            If TableDescriptor.AllowNew Then
                Rows.Add()
            End If
            updating = False
            For Each row As DataGridViewRow In Rows
                If current IsNot Nothing AndAlso row.Tag Is current Then
                    CurrentCell = row.Cells(column)
                End If
            Next
        End Sub

        ' A value typed into a record goes to its DataRow; the first value typed into the
        ' new-record row adds its DataRow to the DataTable, and a new-record row follows.
        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If updating OrElse e.RowIndex < 0 Then
                Return
            End If
            Dim row As DataGridViewRow = Rows(e.RowIndex)
            updating = True
            If row.Tag Is Nothing Then
                row.Tag = view.Table.Rows.Add()
                Rows.Add()
            End If
            CType(row.Tag, DataRow)(Columns(e.ColumnIndex).Name) = row.Cells(e.ColumnIndex).Value
            updating = False
        End Sub

        Public Property AllowProportionalColumnSizing As Boolean
            Get
                Return AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End Get
            Set(ByVal value As Boolean)
                AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        Public Property WantTabKey As Boolean
            Get
                Return Not StandardTab
            End Get
            Set(ByVal value As Boolean)
                StandardTab = Not value
            End Set
        End Property

        ' A key goes on to the DataGridView unless a clipboard handler sets Handled.
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            Return TableModel.RaiseClipboardEvent(keyData) OrElse MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    Public Class GridTableModel
        Public Event ClipboardCopy(ByVal sender As Object, ByVal e As GridCutPasteEventArgs)
        Public Event ClipboardPaste(ByVal sender As Object, ByVal e As GridCutPasteEventArgs)

        ' Ctrl+C raises ClipboardCopy, Ctrl+V ClipboardPaste; returns whether a handler set Handled.
        Friend Function RaiseClipboardEvent(ByVal keyData As Keys) As Boolean
            Dim e As New GridCutPasteEventArgs()
            If keyData = (Keys.Control Or Keys.C) Then
                RaiseEvent ClipboardCopy(Me, e)
            ElseIf keyData = (Keys.Control Or Keys.V) Then
                RaiseEvent ClipboardPaste(Me, e)
            End If
            Return e.Handled
        End Function
    End Class

    Public Class GridTableDescriptor
        Private ReadOnly grid As GridGroupingControl
        Private allowNewRecord As Boolean

        Public ReadOnly Property Appearance As New GridAppearance()
        Public ReadOnly Property TableOptions As New GridTableDescriptorOptions()
        Public ReadOnly Property SortedColumns As GridSortColumnDescriptorCollection
        Public ReadOnly Property VisibleColumns As GridVisibleColumnDescriptorCollection

        Friend Sub New(ByVal grid As GridGroupingControl)
            Me.grid = grid
            SortedColumns = New GridSortColumnDescriptorCollection(grid)
            VisibleColumns = New GridVisibleColumnDescriptorCollection(grid)
        End Sub

        ' True gives the grid a last row in which the user types a new record.
        Public Property AllowNew As Boolean
            Get
                Return allowNewRecord
            End Get
            Set(ByVal value As Boolean)
                allowNewRecord = value
                grid.ShowRecords()
            End Set
        End Property
    End Class

    Public Class GridSortColumnDescriptorCollection
        Private ReadOnly grid As GridGroupingControl

        Friend Sub New(ByVal grid As GridGroupingControl)
            Me.grid = grid
        End Sub

        ' Sorts the view of the DataTable that the grid shows.
        Public Sub Add(ByVal name As String, ByVal direction As ListSortDirection)
            grid.DataSource.DefaultView.Sort = "[" & name & "]" & If(direction = ListSortDirection.Descending, " DESC", "")
        End Sub
    End Class

    Public Class GridVisibleColumnDescriptorCollection
        Private ReadOnly grid As DataGridView

        Friend Sub New(ByVal grid As DataGridView)
            Me.grid = grid
        End Sub

        Public Function GetEnumerator() As GridVisibleColumnDescriptorCollectionEnumerator
            Return New GridVisibleColumnDescriptorCollectionEnumerator(grid)
        End Function
    End Class

    ''' <summary>
    ''' Walks the columns that the grid shows, in the order shown.
    ''' </summary>
    Public Class GridVisibleColumnDescriptorCollectionEnumerator
        Private ReadOnly columns As IEnumerator(Of DataGridViewColumn)

        Friend Sub New(ByVal grid As DataGridView)
            columns = grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).GetEnumerator()
        End Sub

        Public ReadOnly Property Current As GridVisibleColumnDescriptor
            Get
                Return New GridVisibleColumnDescriptor(columns.Current.Name)
            End Get
        End Property

        Public Function MoveNext() As Boolean
            Return columns.MoveNext()
        End Function
    End Class

    Public Class GridVisibleColumnDescriptor
        ' The DataTable column's name.
        Public ReadOnly Property Name As String

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class GridAppearance
        Public ReadOnly Property AnyCell As New GridStyleInfo()
        Public ReadOnly Property AnyGroupCell As New GridStyleInfo()
        Public ReadOnly Property AnyRecordFieldCell As New GridStyleInfo()
        Public ReadOnly Property AnySummaryCell As New GridStyleInfo()
        Public ReadOnly Property ColumnHeaderCell As New GridStyleInfo()
        Public ReadOnly Property GroupCaptionCell As New GridStyleInfo()
    End Class

    Public Class GridTableDescriptorOptions
        Public Property ColumnHeaderRowHeight As Integer
        Public Property RecordRowHeight As Integer
    End Class

    Public Class GridTableOptions
        Private ReadOnly grid As DataGridView
        Private selectionMode As SelectionMode

        Public Property GridLineBorder As GridBorder

        Friend Sub New(ByVal grid As DataGridView)
            Me.grid = grid
        End Sub

        ' Records are selected whole; MultiSimple and MultiExtended select several at once.
        Public Property ListBoxSelectionMode As SelectionMode
            Get
                Return selectionMode
            End Get
            Set(ByVal value As SelectionMode)
                selectionMode = value
                grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                grid.MultiSelect = value > SelectionMode.One
            End Set
        End Property
    End Class

    Public Class GridGroupOptions
        Public Property ShowCaption As Boolean
        Public Property ShowAddNewRecordBeforeDetails As Boolean
    End Class

End Namespace
