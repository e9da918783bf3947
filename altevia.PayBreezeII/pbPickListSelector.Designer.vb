<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbPickListSelector
    Inherits altevia.PayBreezeII.pbUIUserControl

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
        Me.StatusPanel = New System.Windows.Forms.Panel
        Me.StatusComboBox = New System.Windows.Forms.ComboBox
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.StatusPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusPanel
        '
        Me.StatusPanel.AutoSize = True
        Me.StatusPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.StatusPanel.Controls.Add(Me.StatusComboBox)
        Me.StatusPanel.Controls.Add(Me.StatusLabel)
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusPanel.Location = New System.Drawing.Point(0, 0)
        Me.StatusPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.StatusPanel.Name = "StatusPanel"
        Me.StatusPanel.Size = New System.Drawing.Size(105, 34)
        Me.StatusPanel.TabIndex = 1
        '
        'StatusComboBox
        '
        Me.StatusComboBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StatusComboBox.FormattingEnabled = True
        Me.StatusComboBox.Location = New System.Drawing.Point(0, 13)
        Me.StatusComboBox.Margin = New System.Windows.Forms.Padding(0)
        Me.StatusComboBox.Name = "StatusComboBox"
        Me.StatusComboBox.Size = New System.Drawing.Size(105, 21)
        Me.StatusComboBox.TabIndex = 2
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.Location = New System.Drawing.Point(0, 0)
        Me.StatusLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(37, 13)
        Me.StatusLabel.TabIndex = 1
        Me.StatusLabel.Text = "Status"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pbPickListSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.StatusPanel)
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "pbPickListSelector"
        Me.Size = New System.Drawing.Size(105, 34)
        Me.StatusPanel.ResumeLayout(False)
        Me.StatusPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents StatusPanel As System.Windows.Forms.Panel
    Public WithEvents StatusComboBox As System.Windows.Forms.ComboBox
    Public WithEvents StatusLabel As System.Windows.Forms.Label

End Class
