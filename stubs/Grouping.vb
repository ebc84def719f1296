' Stands in for the grid library that src/ imports, which can't be had here: a record is a row
' of the DataTable that the grid shows.
Namespace Syncfusion.Grouping

    Public Class Table
        Private ReadOnly grid As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl

        Friend Sub New(ByVal grid As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl)
            Me.grid = grid
        End Sub

        ' The record of the grid's current row.
        Public ReadOnly Property CurrentRecord As Record
            Get
                Return New Record(CType(grid.CurrentRow.Tag, DataRow))
            End Get
        End Property

        ' The records in the order the grid shows them.
        Public ReadOnly Property Records As RecordsInTableCollection
            Get
                Return New RecordsInTableCollection(grid)
            End Get
        End Property
    End Class

    Public Class RecordsInTableCollection
        Private ReadOnly grid As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl

        Friend Sub New(ByVal grid As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl)
            Me.grid = grid
        End Sub

        ' The record of the grid's row at index.
        Default Public ReadOnly Property Item(ByVal index As Integer) As Record
            Get
                Return New Record(CType(grid.Rows(index).Tag, DataRow))
            End Get
        End Property

        ' The index of the grid's row that shows the record.
        Public Function IndexOf(ByVal record As Record) As Integer
            For Each row As DataGridViewRow In grid.Rows
                If row.Tag Is record.row Then
                    Return row.Index
                End If
            Next
            Return -1
        End Function
    End Class

    Public Class Record
        Friend ReadOnly row As DataRow

        Friend Sub New(ByVal row As DataRow)
            Me.row = row
        End Sub

        Public Function GetValue(ByVal name As String) As Object
            Return row(name)
        End Function

        Public Sub SetValue(ByVal name As String, ByVal value As Object)
            row(name) = value
        End Sub
    End Class

    Public Class Engine
        Public Shared Property VerboseEnsureObjectLifeTime As Boolean
    End Class

    Public Class RelationDescriptorCollection
        Public Shared Property VerboseEnsureInitialized As Boolean
    End Class

End Namespace
