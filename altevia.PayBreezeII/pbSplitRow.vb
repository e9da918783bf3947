''' <summary>
''' A row of two equal cells that holds two entry lines side by side (pre-tax plans, deductions,
''' calculated deductions).
''' </summary>
Public Class pbSplitRow
    Inherits UserControl

    Friend WithEvents SplitRowTableLayoutPanel As TableLayoutPanel

    Public Sub New()
        SplitRowTableLayoutPanel = NewSplitRowPanel()
        Controls.Add(SplitRowTableLayoutPanel)
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
    End Sub

    ''' <summary>
    ''' Two 50% columns in one row, sized to what they hold.
    ''' </summary>
    Friend Shared Function NewSplitRowPanel() As TableLayoutPanel
        Dim Panel As New TableLayoutPanel
        Panel.ColumnCount = 2
        Panel.RowCount = 1
        Panel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0!))
        Panel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0!))
        Panel.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        Panel.Dock = DockStyle.Fill
        Panel.AutoSize = True
        Panel.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Panel.Margin = New Padding(0)
        Return Panel
    End Function
End Class

''' <summary>
''' The two-cell row that holds the column headers over a pair of entry lines.
''' </summary>
Public Class pbSplitRowDesc
    Inherits UserControl

    Friend WithEvents SplitRowTableLayoutPanel As TableLayoutPanel

    Public Sub New()
        SplitRowTableLayoutPanel = pbSplitRow.NewSplitRowPanel()
        Controls.Add(SplitRowTableLayoutPanel)
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
    End Sub
End Class
