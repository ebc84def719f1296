Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Xunit

' Each test opens the form as Main does and works its grid as a user would.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own form, which Dispose
    ''' closes again.
    ''' </summary>
    Private ReadOnly form As New Form1()
    Private ReadOnly grid As GridGroupingControl
    Private ReadOnly table As DataTable

    Public Sub New()
        form.Show()
        ' Lets the shown form handle its pending window messages before its grid and table are
        ' read.
        Application.DoEvents()
        grid = CType(form.Controls(0), GridGroupingControl)
        ' This is the DataTable behind the grid, so Records reads rows in table order rather than
        ' in the grid's sorted order.
        table = grid.DataSource
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
    End Sub

    ' Ctrl with the key, handed to the grid as the message loop hands it a key press.
    Private Sub PressCtrl(ByVal key As Keys)
        ' &H100 is WM_KEYDOWN, and PreProcessMessage passes it to the grid's ProcessCmdKey, which
        ' raises the clipboard events for Ctrl+C and Ctrl+V.
        Dim msg As Message = Message.Create(grid.Handle, &H100, New IntPtr(Keys.Control Or key), IntPtr.Zero)
        grid.PreProcessMessage(msg)
    End Sub

    Private Function ShownValues(ByVal rowIndex As Integer) As Object()
        Return grid.Rows(rowIndex).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value).ToArray()
    End Function

    Private Function Records() As Object()()
        Return table.Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray).ToArray()
    End Function

    <Fact>
    Public Sub TheWindowShowsTheGeneratedRecordsInCountryOrder()
        Assert.Equal("Copy Paste", form.Text)
        Assert.Equal(11, grid.Columns.Count)
        ' The 100 records, then the new-record row.
        Assert.Equal(101, grid.Rows.Count)
        Dim countries As List(Of String) = Enumerable.Range(0, 100).Select(Function(i) CStr(grid.Rows(i).Cells("Country").Value)).ToList()
        Assert.Equal(countries.OrderBy(Function(c) c), countries)
    End Sub

    <Fact>
    Public Sub ARecordTypedIntoTheNewRecordRowJoinsTheTable()
        ' Row 100 is the new-record row, and the first value typed there appends a DataRow to the
        ' table.
        grid.CurrentCell = grid.Rows(100).Cells(0)
        grid.BeginEdit(True)
        grid.EditingControl.Text = "Zed"
        grid.EndEdit()
        Assert.Equal(101, table.Rows.Count)
        Assert.Equal("Zed", table.Rows(100)("Name"))
    End Sub

    <Fact>
    Public Sub CtrlCPutsTheCurrentRecordsValuesOnTheClipboard()
        grid.CurrentCell = grid.Rows(5).Cells(0)
        PressCtrl(Keys.C)
        ' A tab follows every value, the last one included, so values A and 1 give A, tab, 1, tab.
        Assert.Equal(String.Concat(ShownValues(5).Select(Function(v) v & vbTab)), Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub CtrlVGivesTheCurrentRecordTheCopiedValues()
        Dim before As Object()() = Records()
        grid.CurrentCell = grid.Rows(90).Cells(0)
        PressCtrl(Keys.V)
        Assert.Equal(before, Records())

        grid.CurrentCell = grid.Rows(1).Cells(0)
        PressCtrl(Keys.C)
        Dim copied As Object() = ShownValues(1)
        grid.CurrentCell = grid.Rows(90).Cells(0)
        PressCtrl(Keys.V)
        Dim after As Object()() = Records()
        ' Only one table row may change, and it must hold the copied values.
        Assert.Equal(copied, Assert.Single(Enumerable.Range(0, 100).Where(Function(i) Not after(i).SequenceEqual(before(i))).Select(Function(i) after(i))))
        ' The paste can re-sort the view, so the pasted record is found through the current row
        ' rather than through index 90.
        Assert.Equal(copied, ShownValues(grid.CurrentRow.Index))
    End Sub
End Class
