<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbUpDown
    Inherits pbUIUserControl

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
        Me.AllowPanel = New System.Windows.Forms.Panel()
        Me.AllowNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.AllowLabel = New System.Windows.Forms.Label()
        Me.AllowPanel.SuspendLayout()
        CType(Me.AllowNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AllowPanel
        '
        Me.AllowPanel.BackColor = System.Drawing.SystemColors.Control
        Me.AllowPanel.Controls.Add(Me.AllowNumericUpDown)
        Me.AllowPanel.Controls.Add(Me.AllowLabel)
        Me.AllowPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AllowPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllowPanel.Location = New System.Drawing.Point(0, 0)
        Me.AllowPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.AllowPanel.Name = "AllowPanel"
        Me.AllowPanel.Size = New System.Drawing.Size(56, 34)
        Me.AllowPanel.TabIndex = 4
        '
        'AllowNumericUpDown
        '
        Me.AllowNumericUpDown.Dock = System.Windows.Forms.DockStyle.Top
        Me.AllowNumericUpDown.Location = New System.Drawing.Point(0, 13)
        Me.AllowNumericUpDown.Margin = New System.Windows.Forms.Padding(0)
        Me.AllowNumericUpDown.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.AllowNumericUpDown.Name = "AllowNumericUpDown"
        Me.AllowNumericUpDown.Size = New System.Drawing.Size(56, 19)
        Me.AllowNumericUpDown.TabIndex = 1
        '
        'AllowLabel
        '
        Me.AllowLabel.AutoSize = True
        Me.AllowLabel.BackColor = System.Drawing.SystemColors.Control
        Me.AllowLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AllowLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllowLabel.Location = New System.Drawing.Point(0, 0)
        Me.AllowLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.AllowLabel.Name = "AllowLabel"
        Me.AllowLabel.Size = New System.Drawing.Size(61, 13)
        Me.AllowLabel.TabIndex = 0
        Me.AllowLabel.Text = "Allowances"
        Me.AllowLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pbUpDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.AllowPanel)
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "pbUpDown"
        Me.Size = New System.Drawing.Size(56, 34)
        Me.AllowPanel.ResumeLayout(False)
        Me.AllowPanel.PerformLayout()
        CType(Me.AllowNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents AllowPanel As System.Windows.Forms.Panel
    Public WithEvents AllowNumericUpDown As System.Windows.Forms.NumericUpDown
    Public WithEvents AllowLabel As System.Windows.Forms.Label

End Class
