' Fills a Syncfusion grouping grid with 100 rows of random sample data, sorted by Country, and
' replaces the grid's own clipboard copy and paste with whole-record handling. Copy remembers the
' current record and puts its visible column values on the clipboard as tab-separated text. Paste
' writes the remembered record's visible column values into the current record. The remembered
' record is the only state the two handlers share, so paste changes nothing until a copy has
' happened.
Imports System.ComponentModel
Imports System.IO

Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Input
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Grouping
Imports Syncfusion.Windows.Forms.Tools

''' <summary>
''' Summary description for Form1.
''' </summary>
Public Class Form1
       ''' <summary>
       ''' Tab-separated text of the last copy, reset to empty at the start of each copy.
       ''' </summary>
       Private value As String

       ''' <summary>
       ''' Nothing until the first copy; paste reads its values when pasting, not when copying.
       ''' </summary>
       Dim copiedrecord As Record

       ''' <summary>
       ''' Each pool is indexed with r.Next(0, 6), which gives 0 to 5, so every pool needs at least
       ''' six entries.
       ''' </summary>
       Dim names() As String = {"John", "Peter", "Smith", "Jay", "Krish", "Mike"}
       Dim country() As String = {"UK", "USA", "Pune", "India", "China", "England"}
       Dim city() As String = {"Graz", "Resende", "Bruxelles", "Aires", "Rio de janeiro", "Campinas"}
       Dim scountry() As String = {"Brazil", "Belgium", "Austria", "Argentina", "France", "Beiging"}
       ''' <summary>
       ''' Columns are added without a type, so every column is String and each value assigned in
       ''' CreateTable is stored as text.
       ''' </summary>
       Dim dt As New DataTable()
       Dim r As New Random()
       Dim col As Integer = 0

       ''' <summary>
       ''' Resolved once, the first time the class is used, by FindFile's search up the folder tree.
       ''' </summary>
       Public Shared ReadOnly connString As String = "Data Source=" & FindFile("NorthwindwithImage.sdf")

       Public Sub New()

           RelationDescriptorCollection.VerboseEnsureInitialized = True
           Engine.VerboseEnsureObjectLifeTime = True
           'Required for Windows Form Designer support
           '
           InitializeComponent()

           ' Must run after InitializeComponent, which creates gridGroupingControl1.
           GridSettings()

       End Sub

       Private Sub GridSettings()

           gridGroupingControl1.GridVisualStyles = GridVisualStyles.Metro

           gridGroupingControl1.DataSource = CreateTable()

           gridGroupingControl1.TopLevelGroupOptions.ShowCaption = False

           gridGroupingControl1.AllowProportionalColumnSizing = True
           gridGroupingControl1.WantTabKey = False

           gridGroupingControl1.TableDescriptor.AllowNew = True
           gridGroupingControl1.TopLevelGroupOptions.ShowAddNewRecordBeforeDetails = True
           gridGroupingControl1.TableDescriptor.SortedColumns.Add("Country", System.ComponentModel.ListSortDirection.Ascending)
           AddHandler gridGroupingControl1.TableModel.ClipboardCopy, AddressOf TableModel_ClipboardCopy
           AddHandler gridGroupingControl1.TableModel.ClipboardPaste, AddressOf TableModel_ClipboardPaste
       End Sub

       Private Sub TableModel_ClipboardPaste(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridCutPasteEventArgs)
           ' Set before the Nothing check, so the grid's default paste is suppressed even when
           ' nothing was copied.
           e.Handled = True
           If copiedrecord Is Nothing Then
               Return
           End If
           Dim vrenum As GridVisibleColumnDescriptorCollectionEnumerator = gridGroupingControl1.TableDescriptor.VisibleColumns.GetEnumerator()
           Do While vrenum.MoveNext()
               Dim col As GridVisibleColumnDescriptor = vrenum.Current
               ' Values are copied as strings, matching the all-String columns of the table.
               Dim val As String = copiedrecord.GetValue(col.Name).ToString()
               gridGroupingControl1.Table.CurrentRecord.SetValue(col.Name, val)
           Loop
       End Sub

       Private Sub TableModel_ClipboardCopy(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridCutPasteEventArgs)
           Dim index As Integer = gridGroupingControl1.Table.Records.IndexOf(gridGroupingControl1.Table.CurrentRecord)
           copiedrecord = gridGroupingControl1.Table.Records(index)
           value = String.Empty
           Dim venum As GridVisibleColumnDescriptorCollectionEnumerator = gridGroupingControl1.TableDescriptor.VisibleColumns.GetEnumerator()
           Do While venum.MoveNext()
               Dim col As GridVisibleColumnDescriptor = venum.Current
               ' Each value is followed by a tab, so three columns A, B, C give "A\tB\tC\t" with a
               ' trailing tab.
               value &= gridGroupingControl1.Table.Records(index).GetValue(col.Name).ToString() & ControlChars.Tab
           Loop
           ' The True argument keeps the text on the clipboard after the application exits.
           Clipboard.SetDataObject(New DataObject(value), True)
           e.Handled = True
       End Sub

       ''' <summary>
       ''' Tries the bare name and Common\Data\name, then prefixes both with "..\" and retries, for
       ''' 12 rounds; with no match it returns the name carrying twelve "..\" prefixes.
       ''' </summary>
       Private Shared Function FindFile(ByVal fileName As String) As String
           Dim rootPath As String = "Common\Data\" & fileName
           Dim i As Integer = 0
           Do While i < 12 ' just precaution
               If System.IO.File.Exists(fileName) Then
                   Return New System.IO.FileInfo(fileName).FullName
               End If
               If System.IO.File.Exists(rootPath) Then
                   Return New System.IO.FileInfo(rootPath).FullName
               End If
               fileName = "..\" & fileName
               rootPath = "..\" & rootPath
               i += 1
           Loop
           Return fileName
       End Function

	''' <summary>
	''' The main entry point for the application.
	''' </summary>
	<STAThread> _
	Public Shared Sub Main()
		Application.EnableVisualStyles()
		Application.Run(New Form1())
	End Sub

       Private Function CreateTable() As DataTable
           dt.Columns.Add("Name")
           dt.Columns.Add("Id")
           dt.Columns.Add("Date")
           dt.Columns.Add("Country")
           dt.Columns.Add("Ship City")
           dt.Columns.Add("Ship Country")
           dt.Columns.Add("Freight")
           dt.Columns.Add("Postal code")
           dt.Columns.Add("Salary")
           dt.Columns.Add("PF")
           dt.Columns.Add("EMI")
           ' 0 To 99 makes 100 rows.
           For i As Integer = 0 To 99
               Dim row As DataRow = dt.NewRow()
               row(0) = names(r.Next(0, 6))
               ' r.Next(30) gives 0 to 29, so Id values such as "E7" repeat across the 100 rows.
               row(1) = "E" & CStr(r.Next(30))
               row(2) = New DateTime(2012, 5, 23)
               row(3) = country(r.Next(0, 6))
               row(4) = city(r.Next(0, 6))
               row(5) = scountry(r.Next(0, 6))
               row(6) = r.Next(1000, 2000)
               ' The upper bound is 600010 to 600109, so the code is any number from 0 up to one
               ' below that bound.
               row(7) = r.Next(10 + r.Next(600000, 600100))
               row(8) = r.Next(14000, 20000)
               ' The inner call picks a bound of 2000 to 3999, so PF ranges from 0 to 3998.
               row(9) = r.Next(r.Next(2000, 4000))
               row(10) = r.Next(300, 1000)
               dt.Rows.Add(row)
           Next
           Return dt
       End Function
   End Class
