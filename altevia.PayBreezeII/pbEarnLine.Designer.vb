<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbEarnLine
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.EarnTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.OptLabel = New System.Windows.Forms.Label
        Me.AcctTextBox = New System.Windows.Forms.TextBox
        Me.GrossTextBox = New System.Windows.Forms.TextBox
        Me.DescTextBox = New System.Windows.Forms.TextBox
        Me.RatePbNumTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.HoursPbNumTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.EarnTableLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'EarnTableLayoutPanel
        '
        Me.EarnTableLayoutPanel.AutoSize = True
        Me.EarnTableLayoutPanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.EarnTableLayoutPanel.ColumnCount = 6
        Me.EarnTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.EarnTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.EarnTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.EarnTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.EarnTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.EarnTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.EarnTableLayoutPanel.Controls.Add(Me.OptLabel, 5, 0)
        Me.EarnTableLayoutPanel.Controls.Add(Me.AcctTextBox, 1, 0)
        Me.EarnTableLayoutPanel.Controls.Add(Me.GrossTextBox, 4, 0)
        Me.EarnTableLayoutPanel.Controls.Add(Me.RatePbNumTextBox, 2, 0)
        Me.EarnTableLayoutPanel.Controls.Add(Me.HoursPbNumTextBox, 3, 0)
        Me.EarnTableLayoutPanel.Controls.Add(Me.DescTextBox, 0, 0)
        Me.EarnTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EarnTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.EarnTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.EarnTableLayoutPanel.Name = "EarnTableLayoutPanel"
        Me.EarnTableLayoutPanel.RowCount = 1
        Me.EarnTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.EarnTableLayoutPanel.Size = New System.Drawing.Size(677, 24)
        Me.EarnTableLayoutPanel.TabIndex = 1
        '
        'OptLabel
        '
        Me.OptLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OptLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.OptLabel.Location = New System.Drawing.Point(639, 2)
        Me.OptLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.OptLabel.Name = "OptLabel"
        Me.OptLabel.Size = New System.Drawing.Size(36, 20)
        Me.OptLabel.TabIndex = 5
        Me.OptLabel.Text = "No"
        Me.OptLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AcctTextBox
        '
        Me.AcctTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AcctTextBox.Location = New System.Drawing.Point(218, 2)
        Me.AcctTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.AcctTextBox.Name = "AcctTextBox"
        Me.AcctTextBox.Size = New System.Drawing.Size(115, 20)
        Me.AcctTextBox.TabIndex = 1
        '
        'GrossTextBox
        '
        Me.GrossTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrossTextBox.Location = New System.Drawing.Point(527, 2)
        Me.GrossTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.GrossTextBox.Name = "GrossTextBox"
        Me.GrossTextBox.ReadOnly = True
        Me.GrossTextBox.Size = New System.Drawing.Size(110, 20)
        Me.GrossTextBox.TabIndex = 4
        Me.GrossTextBox.TabStop = False
        Me.GrossTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DescTextBox
        '
        Me.DescTextBox.AutoCompleteCustomSource.AddRange(New String() {"this was a test", "this is a test", "if this were ", "once in awhile", "who knows"})
        Me.DescTextBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.DescTextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.DescTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescTextBox.Location = New System.Drawing.Point(2, 2)
        Me.DescTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.DescTextBox.Name = "DescTextBox"
        Me.DescTextBox.Size = New System.Drawing.Size(214, 20)
        Me.DescTextBox.TabIndex = 0
        '
        'RatePbNumTextBox
        '
        Me.RatePbNumTextBox.AllowDecimal = True
        Me.RatePbNumTextBox.AllowSeparator = True
        Me.RatePbNumTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RatePbNumTextBox.IsRate = False
        Me.RatePbNumTextBox.Location = New System.Drawing.Point(335, 2)
        Me.RatePbNumTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.RatePbNumTextBox.Name = "RatePbNumTextBox"
        Me.RatePbNumTextBox.Size = New System.Drawing.Size(94, 20)
        Me.RatePbNumTextBox.TabIndex = 2
        Me.RatePbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HoursPbNumTextBox
        '
        Me.HoursPbNumTextBox.AllowDecimal = True
        Me.HoursPbNumTextBox.AllowSeparator = True
        Me.HoursPbNumTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HoursPbNumTextBox.IsRate = False
        Me.HoursPbNumTextBox.Location = New System.Drawing.Point(431, 2)
        Me.HoursPbNumTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.HoursPbNumTextBox.Name = "HoursPbNumTextBox"
        Me.HoursPbNumTextBox.Size = New System.Drawing.Size(94, 20)
        Me.HoursPbNumTextBox.TabIndex = 3
        Me.HoursPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pbEarnLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.EarnTableLayoutPanel)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "pbEarnLine"
        Me.Size = New System.Drawing.Size(677, 24)
        Me.EarnTableLayoutPanel.ResumeLayout(False)
        Me.EarnTableLayoutPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents EarnTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Public WithEvents OptLabel As System.Windows.Forms.Label
    Public WithEvents AcctTextBox As System.Windows.Forms.TextBox
    Public WithEvents GrossTextBox As System.Windows.Forms.TextBox
    Public WithEvents RatePbNumTextBox As pbNumTextBox
    Public WithEvents HoursPbNumTextBox As pbNumTextBox
    Friend WithEvents DescTextBox As System.Windows.Forms.TextBox

End Class
