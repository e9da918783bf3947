<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbRWResults
    Inherits pbResults

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.ResultsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowCalculationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowTaxTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResultsContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ValueTextBox
        '
        Me.ValueTextBox.Size = New System.Drawing.Size(117, 20)
        '
        'ResultsContextMenu
        '
        Me.ResultsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LockToolStripMenuItem, Me.ToolStripSeparator1, Me.ShowCalculationToolStripMenuItem, Me.ToolStripSeparator2, Me.ShowTaxTableToolStripMenuItem})
        Me.ResultsContextMenu.Name = "ResultsContextMenu"
        Me.ResultsContextMenu.Size = New System.Drawing.Size(167, 82)
        '
        'LockToolStripMenuItem
        '
        Me.LockToolStripMenuItem.Name = "LockToolStripMenuItem"
        Me.LockToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.LockToolStripMenuItem.Text = "Lock"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(163, 6)
        '
        'ShowCalculationToolStripMenuItem
        '
        Me.ShowCalculationToolStripMenuItem.Name = "ShowCalculationToolStripMenuItem"
        Me.ShowCalculationToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ShowCalculationToolStripMenuItem.Text = "Show Calculation"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(163, 6)
        '
        'ShowTaxTableToolStripMenuItem
        '
        Me.ShowTaxTableToolStripMenuItem.Name = "ShowTaxTableToolStripMenuItem"
        Me.ShowTaxTableToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ShowTaxTableToolStripMenuItem.Text = "Show Tax Table"
        '
        'pbRWResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ContextMenuStrip = Me.ResultsContextMenu
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "pbRWResults"
        Me.Size = New System.Drawing.Size(117, 33)
        Me.Controls.SetChildIndex(Me.NameLabel, 0)
        Me.Controls.SetChildIndex(Me.ValueTextBox, 0)
        Me.ResultsContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ResultsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowCalculationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowTaxTableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
