<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbCalcDed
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
        Me.AcctTextBox = New System.Windows.Forms.TextBox()
        Me.DescTextBox = New System.Windows.Forms.TextBox()
        Me.RatePbNumTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.AmtPbNumTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.DedTableLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'DedTableLayoutPanel
        '
        Me.DedTableLayoutPanel.AutoSize = True
        Me.DedTableLayoutPanel.ColumnCount = 4
        Me.DedTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.09906!))
        Me.DedTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.0983!))
        Me.DedTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.80265!))
        Me.DedTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.DedTableLayoutPanel.Controls.Add(Me.AcctTextBox, 1, 0)
        Me.DedTableLayoutPanel.Controls.Add(Me.DescTextBox, 0, 0)
        Me.DedTableLayoutPanel.Controls.Add(Me.RatePbNumTextBox, 2, 0)
        Me.DedTableLayoutPanel.Controls.Add(Me.AmtPbNumTextBox, 3, 0)
        Me.DedTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.DedTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.DedTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.DedTableLayoutPanel.Name = "DedTableLayoutPanel"
        Me.DedTableLayoutPanel.RowCount = 1
        Me.DedTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.DedTableLayoutPanel.Size = New System.Drawing.Size(400, 24)
        Me.DedTableLayoutPanel.TabIndex = 2
        '
        'AcctTextBox
        '
        Me.AcctTextBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.AcctTextBox.Location = New System.Drawing.Point(125, 1)
        Me.AcctTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.AcctTextBox.Name = "AcctTextBox"
        Me.AcctTextBox.Size = New System.Drawing.Size(97, 22)
        Me.AcctTextBox.TabIndex = 9
        '
        'DescTextBox
        '
        Me.DescTextBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.DescTextBox.Location = New System.Drawing.Point(1, 1)
        Me.DescTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.DescTextBox.Name = "DescTextBox"
        Me.DescTextBox.Size = New System.Drawing.Size(122, 22)
        Me.DescTextBox.TabIndex = 2
        '
        'RatePbNumTextBox
        '
        Me.RatePbNumTextBox.AllowDecimal = True
        Me.RatePbNumTextBox.AllowSeparator = False
        Me.RatePbNumTextBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.RatePbNumTextBox.IsRate = False
        Me.RatePbNumTextBox.Location = New System.Drawing.Point(224, 1)
        Me.RatePbNumTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.RatePbNumTextBox.Name = "RatePbNumTextBox"
        Me.RatePbNumTextBox.Size = New System.Drawing.Size(84, 22)
        Me.RatePbNumTextBox.TabIndex = 10
        Me.RatePbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AmtPbNumTextBox
        '
        Me.AmtPbNumTextBox.AllowDecimal = True
        Me.AmtPbNumTextBox.AllowSeparator = False
        Me.AmtPbNumTextBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.AmtPbNumTextBox.IsRate = False
        Me.AmtPbNumTextBox.Location = New System.Drawing.Point(310, 1)
        Me.AmtPbNumTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.AmtPbNumTextBox.Name = "AmtPbNumTextBox"
        Me.AmtPbNumTextBox.ReadOnly = True
        Me.AmtPbNumTextBox.Size = New System.Drawing.Size(89, 22)
        Me.AmtPbNumTextBox.TabIndex = 11
        Me.AmtPbNumTextBox.TabStop = False
        Me.AmtPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pbCalcDed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.DedTableLayoutPanel)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "pbCalcDed"
        Me.Size = New System.Drawing.Size(400, 27)
        Me.DedTableLayoutPanel.ResumeLayout(False)
        Me.DedTableLayoutPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents DedTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Public WithEvents AcctTextBox As System.Windows.Forms.TextBox
    Public WithEvents DescTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RatePbNumTextBox As altevia.PayBreezeII.pbNumTextBox
    Friend WithEvents AmtPbNumTextBox As altevia.PayBreezeII.pbNumTextBox
End Class
