Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbPreTaxPlan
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
    Me.PlanTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel
    Me.HowComboBox = New System.Windows.Forms.ComboBox
    Me.TypeComboBox = New System.Windows.Forms.ComboBox
    Me.DescTextBox = New System.Windows.Forms.TextBox
    Me.AmtPbNumTextBox = New pbNumTextBox
    Me.PlanTableLayoutPanel.SuspendLayout()
    Me.SuspendLayout()
    '
    'PlanTableLayoutPanel
    '
    Me.PlanTableLayoutPanel.AutoSize = True
    Me.PlanTableLayoutPanel.ColumnCount = 4
    Me.PlanTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.PlanTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 98.0!))
    Me.PlanTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
    Me.PlanTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 69.0!))
    Me.PlanTableLayoutPanel.Controls.Add(Me.HowComboBox, 2, 0)
    Me.PlanTableLayoutPanel.Controls.Add(Me.TypeComboBox, 1, 0)
    Me.PlanTableLayoutPanel.Controls.Add(Me.DescTextBox, 0, 0)
    Me.PlanTableLayoutPanel.Controls.Add(Me.AmtPbNumTextBox, 3, 0)
    Me.PlanTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Top
    Me.PlanTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
    Me.PlanTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
    Me.PlanTableLayoutPanel.Name = "PlanTableLayoutPanel"
    Me.PlanTableLayoutPanel.RowCount = 1
    Me.PlanTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.PlanTableLayoutPanel.Size = New System.Drawing.Size(315, 23)
    Me.PlanTableLayoutPanel.TabIndex = 0
    '
    'HowComboBox
    '
    Me.HowComboBox.Dock = System.Windows.Forms.DockStyle.Top
    Me.HowComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.HowComboBox.FormattingEnabled = True
    Me.HowComboBox.Items.AddRange(New Object() {"$", "%"})
    Me.HowComboBox.Location = New System.Drawing.Point(212, 1)
    Me.HowComboBox.Margin = New System.Windows.Forms.Padding(1)
    Me.HowComboBox.Name = "HowComboBox"
    Me.HowComboBox.Size = New System.Drawing.Size(33, 21)
    Me.HowComboBox.TabIndex = 7
    '
    'TypeComboBox
    '
    Me.TypeComboBox.Dock = System.Windows.Forms.DockStyle.Top
    Me.TypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.TypeComboBox.FormattingEnabled = True
    Me.TypeComboBox.Location = New System.Drawing.Point(114, 1)
    Me.TypeComboBox.Margin = New System.Windows.Forms.Padding(1)
    Me.TypeComboBox.Name = "TypeComboBox"
    Me.TypeComboBox.Size = New System.Drawing.Size(96, 21)
    Me.TypeComboBox.TabIndex = 3
    '
    'DescTextBox
    '
    Me.DescTextBox.Dock = System.Windows.Forms.DockStyle.Top
    Me.DescTextBox.Location = New System.Drawing.Point(1, 1)
    Me.DescTextBox.Margin = New System.Windows.Forms.Padding(1)
    Me.DescTextBox.Name = "DescTextBox"
    Me.DescTextBox.Size = New System.Drawing.Size(111, 20)
    Me.DescTextBox.TabIndex = 2
    '
    'AmtPbNumTextBox
    '
    Me.AmtPbNumTextBox.AllowDecimal = True
    Me.AmtPbNumTextBox.AllowSeparator = False
    Me.AmtPbNumTextBox.Dock = System.Windows.Forms.DockStyle.Top
    Me.AmtPbNumTextBox.IsRate = False
    Me.AmtPbNumTextBox.Location = New System.Drawing.Point(247, 1)
    Me.AmtPbNumTextBox.Margin = New System.Windows.Forms.Padding(1)
    Me.AmtPbNumTextBox.Name = "AmtPbNumTextBox"
    Me.AmtPbNumTextBox.Size = New System.Drawing.Size(67, 20)
    Me.AmtPbNumTextBox.TabIndex = 8
    Me.AmtPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'pbPreTaxPlan
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.AutoSize = True
    Me.Controls.Add(Me.PlanTableLayoutPanel)
    Me.Margin = New System.Windows.Forms.Padding(0)
    Me.Name = "pbPreTaxPlan"
    Me.Size = New System.Drawing.Size(315, 23)
    Me.PlanTableLayoutPanel.ResumeLayout(False)
    Me.PlanTableLayoutPanel.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Public WithEvents PlanTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
  Public WithEvents DescTextBox As System.Windows.Forms.TextBox
  Public WithEvents TypeComboBox As System.Windows.Forms.ComboBox
  Public WithEvents HowComboBox As System.Windows.Forms.ComboBox
  Friend WithEvents AmtPbNumTextBox As pbNumTextBox

End Class
