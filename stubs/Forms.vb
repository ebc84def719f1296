' Stands in for the grid library that src/ imports, which can't be had here: these values are
' held as given, and no job depends on them.
Namespace Syncfusion.Windows.Forms

    Public Enum GridVisualStyles
        Metro
    End Enum

    Public Enum OfficeScrollBars
        Office2010
    End Enum

    Public Enum VisualStyle
        Office2016Colorful
    End Enum

End Namespace

Namespace Syncfusion.Windows.Forms.Tools

    Public Class ComboBoxAdv
        Inherits ComboBox
        Implements ISupportInitialize

        Public Property BeforeTouchSize As Size
        Public Property Style As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Syncfusion.Drawing

    Public Class BrushInfo
        Public ReadOnly Property BackColor As Color

        Public Sub New(ByVal backColor As Color)
            Me.BackColor = backColor
        End Sub
    End Class

End Namespace
