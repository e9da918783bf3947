Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbPreTaxPlanDesc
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
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.AmtRateLabel = New System.Windows.Forms.Label
    Me.PlanTableLayoutPanel.SuspendLayout()
    Me.SuspendLayout()
    '
    'PlanTableLayoutPanel
    '
    Me.PlanTableLayoutPanel.AutoSize = True
    Me.PlanTableLayoutPanel.ColumnCount = 4
    Me.PlanTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.PlanTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
    Me.PlanTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
    Me.PlanTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
    Me.PlanTableLayoutPanel.Controls.Add(Me.Label4, 0, 0)
    Me.PlanTableLayoutPanel.Controls.Add(Me.Label3, 1, 0)
    Me.PlanTableLayoutPanel.Controls.Add(Me.Label2, 2, 0)
    Me.PlanTableLayoutPanel.Controls.Add(Me.AmtRateLabel, 3, 0)
    Me.PlanTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PlanTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
    Me.PlanTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
    Me.PlanTableLayoutPanel.Name = "PlanTableLayoutPanel"
    Me.PlanTableLayoutPanel.RowCount = 1
    Me.PlanTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.PlanTableLayoutPanel.Size = New System.Drawing.Size(371, 13)
    Me.PlanTableLayoutPanel.TabIndex = 1
    '
    'Label4
    '
    Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
    Me.Label4.Location = New System.Drawing.Point(2, 0)
    Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(152, 13)
    Me.Label4.TabIndex = 11
    Me.Label4.Text = "Description"
    Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label3
    '
    Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
    Me.Label3.Location = New System.Drawing.Point(158, 0)
    Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(106, 13)
    Me.Label3.TabIndex = 10
    Me.Label3.Text = "Type"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label2
    '
    Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
    Me.Label2.Location = New System.Drawing.Point(268, 0)
    Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(31, 13)
    Me.Label2.TabIndex = 9
    Me.Label2.Text = "$/%"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'AmtRateLabel
    '
    Me.AmtRateLabel.Dock = System.Windows.Forms.DockStyle.Top
    Me.AmtRateLabel.Location = New System.Drawing.Point(303, 0)
    Me.AmtRateLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.AmtRateLabel.Name = "AmtRateLabel"
    Me.AmtRateLabel.Size = New System.Drawing.Size(66, 13)
    Me.AmtRateLabel.TabIndex = 8
    Me.AmtRateLabel.Text = "$Amt/%"
    Me.AmtRateLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'pbPreTaxPlanDesc
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.AutoSize = True
    Me.Controls.Add(Me.PlanTableLayoutPanel)
    Me.Margin = New System.Windows.Forms.Padding(0)
    Me.Name = "pbPreTaxPlanDesc"
    Me.Size = New System.Drawing.Size(371, 13)
    Me.PlanTableLayoutPanel.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents PlanTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents AmtRateLabel As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
