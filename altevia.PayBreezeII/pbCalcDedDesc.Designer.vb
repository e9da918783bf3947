<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbCalcDedDesc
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
        Me.DedTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.DescLabel = New System.Windows.Forms.Label()
        Me.AcctLabel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.AmtLabel = New System.Windows.Forms.Label()
        Me.DedTableLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'DedTableLayoutPanel
        '
        Me.DedTableLayoutPanel.BackColor = System.Drawing.SystemColors.Control
        Me.DedTableLayoutPanel.ColumnCount = 4
        Me.DedTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.09524!))
        Me.DedTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.09524!))
        Me.DedTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.80952!))
        Me.DedTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 91.0!))
        Me.DedTableLayoutPanel.Controls.Add(Me.DescLabel, 0, 0)
        Me.DedTableLayoutPanel.Controls.Add(Me.AcctLabel, 1, 0)
        Me.DedTableLayoutPanel.Controls.Add(Me.Label2, 2, 0)
        Me.DedTableLayoutPanel.Controls.Add(Me.AmtLabel, 3, 0)
        Me.DedTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.DedTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.DedTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.DedTableLayoutPanel.Name = "DedTableLayoutPanel"
        Me.DedTableLayoutPanel.RowCount = 1
        Me.DedTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.DedTableLayoutPanel.Size = New System.Drawing.Size(400, 16)
        Me.DedTableLayoutPanel.TabIndex = 2
        '
        'DescLabel
        '
        Me.DescLabel.AutoSize = True
        Me.DescLabel.BackColor = System.Drawing.SystemColors.Control
        Me.DescLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescLabel.Location = New System.Drawing.Point(0, 0)
        Me.DescLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.DescLabel.Name = "DescLabel"
        Me.DescLabel.Size = New System.Drawing.Size(123, 16)
        Me.DescLabel.TabIndex = 13
        Me.DescLabel.Text = "Description"
        Me.DescLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AcctLabel
        '
        Me.AcctLabel.AutoSize = True
        Me.AcctLabel.BackColor = System.Drawing.SystemColors.Control
        Me.AcctLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AcctLabel.Location = New System.Drawing.Point(123, 0)
        Me.AcctLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.AcctLabel.Name = "AcctLabel"
        Me.AcctLabel.Size = New System.Drawing.Size(99, 16)
        Me.AcctLabel.TabIndex = 14
        Me.AcctLabel.Text = "Account"
        Me.AcctLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(222, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Rate(%)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AmtLabel
        '
        Me.AmtLabel.AutoSize = True
        Me.AmtLabel.BackColor = System.Drawing.SystemColors.Control
        Me.AmtLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AmtLabel.Location = New System.Drawing.Point(307, 0)
        Me.AmtLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.AmtLabel.Name = "AmtLabel"
        Me.AmtLabel.Size = New System.Drawing.Size(93, 16)
        Me.AmtLabel.TabIndex = 16
        Me.AmtLabel.Text = "Amount"
        Me.AmtLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pbCalcDedDesc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.DedTableLayoutPanel)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "pbCalcDedDesc"
        Me.Size = New System.Drawing.Size(400, 16)
        Me.DedTableLayoutPanel.ResumeLayout(False)
        Me.DedTableLayoutPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents DedTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DescLabel As System.Windows.Forms.Label
    Friend WithEvents AcctLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AmtLabel As System.Windows.Forms.Label
End Class
