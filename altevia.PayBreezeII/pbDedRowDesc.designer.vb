<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbDedRowDesc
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
        Me.SplitRowTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.DedTableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.DescLabel2 = New System.Windows.Forms.Label()
        Me.AccountLabel2 = New System.Windows.Forms.Label()
        Me.AmtLabel2 = New System.Windows.Forms.Label()
        Me.DedTableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.DescLabel = New System.Windows.Forms.Label()
        Me.AccountLabel = New System.Windows.Forms.Label()
        Me.AmtLabel = New System.Windows.Forms.Label()
        Me.SplitRowTableLayoutPanel.SuspendLayout()
        Me.DedTableLayoutPanel2.SuspendLayout()
        Me.DedTableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitRowTableLayoutPanel
        '
        Me.SplitRowTableLayoutPanel.AutoSize = True
        Me.SplitRowTableLayoutPanel.ColumnCount = 3
        Me.SplitRowTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.SplitRowTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.SplitRowTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.SplitRowTableLayoutPanel.Controls.Add(Me.DedTableLayoutPanel2, 0, 0)
        Me.SplitRowTableLayoutPanel.Controls.Add(Me.DedTableLayoutPanel1, 0, 0)
        Me.SplitRowTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitRowTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.SplitRowTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitRowTableLayoutPanel.Name = "SplitRowTableLayoutPanel"
        Me.SplitRowTableLayoutPanel.RowCount = 1
        Me.SplitRowTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.SplitRowTableLayoutPanel.Size = New System.Drawing.Size(632, 16)
        Me.SplitRowTableLayoutPanel.TabIndex = 1
        '
        'DedTableLayoutPanel2
        '
        Me.DedTableLayoutPanel2.ColumnCount = 4
        Me.DedTableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.88235!))
        Me.DedTableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.11765!))
        Me.DedTableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.DedTableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        Me.DedTableLayoutPanel2.Controls.Add(Me.DescLabel2, 0, 0)
        Me.DedTableLayoutPanel2.Controls.Add(Me.AccountLabel2, 1, 0)
        Me.DedTableLayoutPanel2.Controls.Add(Me.AmtLabel2, 3, 0)
        Me.DedTableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.DedTableLayoutPanel2.Location = New System.Drawing.Point(306, 0)
        Me.DedTableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.DedTableLayoutPanel2.Name = "DedTableLayoutPanel2"
        Me.DedTableLayoutPanel2.RowCount = 1
        Me.DedTableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.DedTableLayoutPanel2.Size = New System.Drawing.Size(306, 16)
        Me.DedTableLayoutPanel2.TabIndex = 3
        '
        'DescLabel2
        '
        Me.DescLabel2.AutoSize = True
        Me.DescLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescLabel2.Location = New System.Drawing.Point(3, 0)
        Me.DescLabel2.Name = "DescLabel2"
        Me.DescLabel2.Size = New System.Drawing.Size(86, 16)
        Me.DescLabel2.TabIndex = 0
        Me.DescLabel2.Text = "Description"
        Me.DescLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AccountLabel2
        '
        Me.AccountLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AccountLabel2.Location = New System.Drawing.Point(95, 0)
        Me.AccountLabel2.Name = "AccountLabel2"
        Me.AccountLabel2.Size = New System.Drawing.Size(67, 16)
        Me.AccountLabel2.TabIndex = 1
        Me.AccountLabel2.Text = "Account"
        Me.AccountLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AmtLabel2
        '
        Me.AmtLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AmtLabel2.Location = New System.Drawing.Point(209, 0)
        Me.AmtLabel2.Name = "AmtLabel2"
        Me.AmtLabel2.Size = New System.Drawing.Size(94, 16)
        Me.AmtLabel2.TabIndex = 2
        Me.AmtLabel2.Text = "Amount"
        Me.AmtLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DedTableLayoutPanel1
        '
        Me.DedTableLayoutPanel1.ColumnCount = 4
        Me.DedTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.88235!))
        Me.DedTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.11765!))
        Me.DedTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.DedTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        Me.DedTableLayoutPanel1.Controls.Add(Me.DescLabel, 0, 0)
        Me.DedTableLayoutPanel1.Controls.Add(Me.AccountLabel, 1, 0)
        Me.DedTableLayoutPanel1.Controls.Add(Me.AmtLabel, 3, 0)
        Me.DedTableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DedTableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DedTableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.DedTableLayoutPanel1.Name = "DedTableLayoutPanel1"
        Me.DedTableLayoutPanel1.RowCount = 1
        Me.DedTableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.DedTableLayoutPanel1.Size = New System.Drawing.Size(306, 16)
        Me.DedTableLayoutPanel1.TabIndex = 2
        '
        'DescLabel
        '
        Me.DescLabel.AutoSize = True
        Me.DescLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescLabel.Location = New System.Drawing.Point(3, 0)
        Me.DescLabel.Name = "DescLabel"
        Me.DescLabel.Size = New System.Drawing.Size(86, 16)
        Me.DescLabel.TabIndex = 0
        Me.DescLabel.Text = "Description"
        Me.DescLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AccountLabel
        '
        Me.AccountLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AccountLabel.Location = New System.Drawing.Point(95, 0)
        Me.AccountLabel.Name = "AccountLabel"
        Me.AccountLabel.Size = New System.Drawing.Size(67, 16)
        Me.AccountLabel.TabIndex = 1
        Me.AccountLabel.Text = "Account"
        Me.AccountLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AmtLabel
        '
        Me.AmtLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AmtLabel.Location = New System.Drawing.Point(209, 0)
        Me.AmtLabel.Name = "AmtLabel"
        Me.AmtLabel.Size = New System.Drawing.Size(94, 16)
        Me.AmtLabel.TabIndex = 2
        Me.AmtLabel.Text = "Amount"
        Me.AmtLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pbDedRowDesc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitRowTableLayoutPanel)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "pbDedRowDesc"
        Me.Size = New System.Drawing.Size(632, 16)
        Me.SplitRowTableLayoutPanel.ResumeLayout(False)
        Me.DedTableLayoutPanel2.ResumeLayout(False)
        Me.DedTableLayoutPanel2.PerformLayout()
        Me.DedTableLayoutPanel1.ResumeLayout(False)
        Me.DedTableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitRowTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DedTableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DescLabel2 As System.Windows.Forms.Label
    Friend WithEvents AccountLabel2 As System.Windows.Forms.Label
    Friend WithEvents AmtLabel2 As System.Windows.Forms.Label
    Friend WithEvents DedTableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DescLabel As System.Windows.Forms.Label
    Friend WithEvents AccountLabel As System.Windows.Forms.Label
    Friend WithEvents AmtLabel As System.Windows.Forms.Label

End Class
