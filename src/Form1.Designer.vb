Partial Class Form1
	Inherits System.Windows.Forms.Form

	Private gridGroupingControl1 As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl
       Private components As System.ComponentModel.IContainer
       Private combobox As Syncfusion.Windows.Forms.Tools.ComboBoxAdv

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	#Region "Windows Form Designer generated code"
	''' <summary>
	''' Required method for Designer support - do not modify
	''' the contents of this method with the code editor.
	''' </summary>
	Private Sub InitializeComponent()
           Me.gridGroupingControl1 = New Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl()
           Me.combobox = New Syncfusion.Windows.Forms.Tools.ComboBoxAdv()
           CType(Me.gridGroupingControl1, System.ComponentModel.ISupportInitialize).BeginInit()
           CType(Me.combobox, System.ComponentModel.ISupportInitialize).BeginInit()
           Me.SuspendLayout()
           '
           'gridGroupingControl1
           '
           Me.gridGroupingControl1.BackColor = System.Drawing.SystemColors.Window
           Me.gridGroupingControl1.ChildGroupOptions.ShowAddNewRecordBeforeDetails = False
           Me.gridGroupingControl1.ChildGroupOptions.ShowCaption = True
           Me.gridGroupingControl1.Dock = System.Windows.Forms.DockStyle.Fill
           Me.gridGroupingControl1.GridOfficeScrollBars = Syncfusion.Windows.Forms.OfficeScrollBars.Office2010
           Me.gridGroupingControl1.GridVisualStyles = Syncfusion.Windows.Forms.GridVisualStyles.Metro
           Me.gridGroupingControl1.Location = New System.Drawing.Point(0, 0)
           Me.gridGroupingControl1.Name = "gridGroupingControl1"
           Me.gridGroupingControl1.Size = New System.Drawing.Size(1012, 656)
           Me.gridGroupingControl1.TabIndex = 0
           Me.gridGroupingControl1.TableDescriptor.AllowNew = False
           Me.gridGroupingControl1.TableDescriptor.Appearance.AnyCell.Font.Facename = "Segoe UI"
           Me.gridGroupingControl1.TableDescriptor.Appearance.AnyCell.TextColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
           Me.gridGroupingControl1.TableDescriptor.Appearance.AnyGroupCell.Borders.Bottom = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid, System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer)), Syncfusion.Windows.Forms.Grid.GridBorderWeight.Thin)
           Me.gridGroupingControl1.TableDescriptor.Appearance.AnyGroupCell.Borders.Right = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid, System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer)), Syncfusion.Windows.Forms.Grid.GridBorderWeight.Thin)
           Me.gridGroupingControl1.TableDescriptor.Appearance.AnyGroupCell.Interior = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer)))
           Me.gridGroupingControl1.TableDescriptor.Appearance.AnyGroupCell.TextColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
           Me.gridGroupingControl1.TableDescriptor.Appearance.AnyRecordFieldCell.Borders.Bottom = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid, System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer)), Syncfusion.Windows.Forms.Grid.GridBorderWeight.Thin)
           Me.gridGroupingControl1.TableDescriptor.Appearance.AnyRecordFieldCell.Borders.Right = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid, System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer)), Syncfusion.Windows.Forms.Grid.GridBorderWeight.Thin)
           Me.gridGroupingControl1.TableDescriptor.Appearance.AnySummaryCell.Borders.Right = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid, System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer)), Syncfusion.Windows.Forms.Grid.GridBorderWeight.Thin)
           Me.gridGroupingControl1.TableDescriptor.Appearance.AnySummaryCell.Borders.Top = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid, System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer)), Syncfusion.Windows.Forms.Grid.GridBorderWeight.Thin)
           Me.gridGroupingControl1.TableDescriptor.Appearance.AnySummaryCell.Interior = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer)))
           Me.gridGroupingControl1.TableDescriptor.Appearance.ColumnHeaderCell.Font.Bold = True
           Me.gridGroupingControl1.TableDescriptor.Appearance.GroupCaptionCell.CellType = "ColumnHeader"
           Me.gridGroupingControl1.TableDescriptor.TableOptions.ColumnHeaderRowHeight = 25
           Me.gridGroupingControl1.TableDescriptor.TableOptions.RecordRowHeight = 20
           Me.gridGroupingControl1.TableOptions.GridLineBorder = New Syncfusion.Windows.Forms.Grid.GridBorder(Syncfusion.Windows.Forms.Grid.GridBorderStyle.Solid, System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer)))
           Me.gridGroupingControl1.TableOptions.ListBoxSelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
           Me.gridGroupingControl1.Text = "gridGroupingControl1"
           Me.gridGroupingControl1.TopLevelGroupOptions.ShowAddNewRecordBeforeDetails = False
           '
           'combobox
           '
           Me.combobox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
           Me.combobox.BackColor = System.Drawing.Color.White
           Me.combobox.BeforeTouchSize = New System.Drawing.Size(152, 21)
           Me.combobox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
           Me.combobox.Location = New System.Drawing.Point(80, 12)
           Me.combobox.Name = "combobox"
           Me.combobox.Size = New System.Drawing.Size(152, 21)
           Me.combobox.Style = Syncfusion.Windows.Forms.VisualStyle.Office2016Colorful
           Me.combobox.TabIndex = 1
           '
           'Form1
           '
           Me.ClientSize = New System.Drawing.Size(1012, 656)
           Me.Controls.Add(Me.gridGroupingControl1)
           Me.MinimumSize = New System.Drawing.Size(615, 330)
           Me.Name = "Form1"
           Me.ShowIcon = False
           Me.Text = "Copy Paste"
           CType(Me.gridGroupingControl1, System.ComponentModel.ISupportInitialize).EndInit()
           CType(Me.combobox, System.ComponentModel.ISupportInitialize).EndInit()
           Me.ResumeLayout(False)

       End Sub
	#End Region

End Class
