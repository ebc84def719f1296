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

        ' The record of the DataTable's row at index.
        Public ReadOnly Property Records(ByVal index As Integer) As Record
            Get
                Return New Record(grid.DataSource.Rows(index))
            End Get
        End Property
    End Class

    Public Class Record
        Private ReadOnly row As DataRow

        Friend Sub New(ByVal row As DataRow)
            Me.row = row
        End Sub

        Public Function GetSourceIndex() As Integer
            Return row.Table.Rows.IndexOf(row)
        End Function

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
