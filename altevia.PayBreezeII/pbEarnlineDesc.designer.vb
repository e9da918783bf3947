<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbEarnlineDesc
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
        Me.components = New System.ComponentModel.Container
        Me.EarnDescTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.OptionsDescLabel = New System.Windows.Forms.Label
        Me.GrossDescLabel = New System.Windows.Forms.Label
        Me.HoursDescLabel = New System.Windows.Forms.Label
        Me.RateDescLabel = New System.Windows.Forms.Label
        Me.AccountDescLabel = New System.Windows.Forms.Label
        Me.EarningsDescLabel = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EarnDescTableLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'EarnDescTableLayoutPanel
        '
        Me.EarnDescTableLayoutPanel.ColumnCount = 7
        Me.EarnDescTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.EarnDescTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.EarnDescTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.EarnDescTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.EarnDescTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 106.0!))
        Me.EarnDescTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.EarnDescTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.EarnDescTableLayoutPanel.Controls.Add(Me.OptionsDescLabel, 5, 0)
        Me.EarnDescTableLayoutPanel.Controls.Add(Me.GrossDescLabel, 4, 0)
        Me.EarnDescTableLayoutPanel.Controls.Add(Me.HoursDescLabel, 3, 0)
        Me.EarnDescTableLayoutPanel.Controls.Add(Me.RateDescLabel, 2, 0)
        Me.EarnDescTableLayoutPanel.Controls.Add(Me.AccountDescLabel, 1, 0)
        Me.EarnDescTableLayoutPanel.Controls.Add(Me.EarningsDescLabel, 0, 0)
        Me.EarnDescTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.EarnDescTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.EarnDescTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.EarnDescTableLayoutPanel.Name = "EarnDescTableLayoutPanel"
        Me.EarnDescTableLayoutPanel.RowCount = 1
        Me.EarnDescTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.EarnDescTableLayoutPanel.Size = New System.Drawing.Size(538, 13)
        Me.EarnDescTableLayoutPanel.TabIndex = 0
        '
        'OptionsDescLabel
        '
        Me.OptionsDescLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.OptionsDescLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsDescLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.OptionsDescLabel.Location = New System.Drawing.Point(483, 0)
        Me.OptionsDescLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.OptionsDescLabel.Name = "OptionsDescLabel"
        Me.OptionsDescLabel.Size = New System.Drawing.Size(44, 13)
        Me.OptionsDescLabel.TabIndex = 6
        Me.OptionsDescLabel.Text = "Options"
        Me.OptionsDescLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.OptionsDescLabel, "Click to set 'attributes' for 1 or more earnings lines.")
        '
        'GrossDescLabel
        '
        Me.GrossDescLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrossDescLabel.Location = New System.Drawing.Point(377, 0)
        Me.GrossDescLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.GrossDescLabel.Name = "GrossDescLabel"
        Me.GrossDescLabel.Size = New System.Drawing.Size(102, 13)
        Me.GrossDescLabel.TabIndex = 5
        Me.GrossDescLabel.Text = "Gross     "
        Me.GrossDescLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'HoursDescLabel
        '
        Me.HoursDescLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HoursDescLabel.Location = New System.Drawing.Point(277, 0)
        Me.HoursDescLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.HoursDescLabel.Name = "HoursDescLabel"
        Me.HoursDescLabel.Size = New System.Drawing.Size(96, 13)
        Me.HoursDescLabel.TabIndex = 4
        Me.HoursDescLabel.Text = "Hrs/Units     "
        Me.HoursDescLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RateDescLabel
        '
        Me.RateDescLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.RateDescLabel.Location = New System.Drawing.Point(177, 0)
        Me.RateDescLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.RateDescLabel.Name = "RateDescLabel"
        Me.RateDescLabel.Size = New System.Drawing.Size(96, 13)
        Me.RateDescLabel.TabIndex = 3
        Me.RateDescLabel.Text = "Rate     "
        Me.RateDescLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AccountDescLabel
        '
        Me.AccountDescLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AccountDescLabel.Location = New System.Drawing.Point(116, 0)
        Me.AccountDescLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AccountDescLabel.Name = "AccountDescLabel"
        Me.AccountDescLabel.Size = New System.Drawing.Size(57, 13)
        Me.AccountDescLabel.TabIndex = 2
        Me.AccountDescLabel.Text = "Account"
        Me.AccountDescLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'EarningsDescLabel
        '
        Me.EarningsDescLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.EarningsDescLabel.Location = New System.Drawing.Point(2, 0)
        Me.EarningsDescLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.EarningsDescLabel.Name = "EarningsDescLabel"
        Me.EarningsDescLabel.Size = New System.Drawing.Size(110, 13)
        Me.EarningsDescLabel.TabIndex = 1
        Me.EarningsDescLabel.Text = "Description"
        Me.EarningsDescLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pbEarnlineDesc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.EarnDescTableLayoutPanel)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "pbEarnlineDesc"
        Me.Size = New System.Drawing.Size(538, 13)
        Me.EarnDescTableLayoutPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EarnDescTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OptionsDescLabel As System.Windows.Forms.Label
    Friend WithEvents GrossDescLabel As System.Windows.Forms.Label
    Friend WithEvents HoursDescLabel As System.Windows.Forms.Label
    Friend WithEvents RateDescLabel As System.Windows.Forms.Label
    Friend WithEvents AccountDescLabel As System.Windows.Forms.Label
    Friend WithEvents EarningsDescLabel As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
