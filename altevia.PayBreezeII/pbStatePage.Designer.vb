<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbStatePage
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
        Me.components = New System.ComponentModel.Container()
        Me.StateTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.EarningsGroupBox = New System.Windows.Forms.GroupBox()
        Me.EarningsPanel = New System.Windows.Forms.Panel()
        Me.StateFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.TaxesGroupBox = New System.Windows.Forms.GroupBox()
        Me.TaxesFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.AlteviaEarnlineDesc1 = New altevia.PayBreezeII.pbEarnlineDesc()
        Me.StatePbYTD = New altevia.PayBreezeII.pbYTD()
        Me.WHPbRWResults = New altevia.PayBreezeII.pbRWResults()
        Me.AeicPbRWResults = New altevia.PayBreezeII.pbRWResults()
        Me.LocalTax1PbRWResults = New altevia.PayBreezeII.pbRWResults()
        Me.LocalTax2PbRWResults = New altevia.PayBreezeII.pbRWResults()
        Me.LocalTax3PbRWResults = New altevia.PayBreezeII.pbRWResults()
        Me.LocalTax4PbRWResults = New altevia.PayBreezeII.pbRWResults()
        Me.StateTableLayoutPanel.SuspendLayout()
        Me.EarningsGroupBox.SuspendLayout()
        Me.StateFlowLayoutPanel.SuspendLayout()
        Me.TaxesGroupBox.SuspendLayout()
        Me.TaxesFlowLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'StateTableLayoutPanel
        '
        Me.StateTableLayoutPanel.ColumnCount = 1
        Me.StateTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.StateTableLayoutPanel.Controls.Add(Me.EarningsGroupBox, 0, 2)
        Me.StateTableLayoutPanel.Controls.Add(Me.StateFlowLayoutPanel, 0, 0)
        Me.StateTableLayoutPanel.Controls.Add(Me.TaxesGroupBox, 0, 1)
        Me.StateTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StateTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.StateTableLayoutPanel.Name = "StateTableLayoutPanel"
        Me.StateTableLayoutPanel.RowCount = 3
        Me.StateTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.StateTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.StateTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.StateTableLayoutPanel.Size = New System.Drawing.Size(753, 308)
        Me.StateTableLayoutPanel.TabIndex = 0
        '
        'EarningsGroupBox
        '
        Me.EarningsGroupBox.AutoSize = True
        Me.EarningsGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.EarningsGroupBox.Controls.Add(Me.EarningsPanel)
        Me.EarningsGroupBox.Controls.Add(Me.AlteviaEarnlineDesc1)
        Me.EarningsGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EarningsGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EarningsGroupBox.Location = New System.Drawing.Point(0, 146)
        Me.EarningsGroupBox.Margin = New System.Windows.Forms.Padding(0)
        Me.EarningsGroupBox.Name = "EarningsGroupBox"
        Me.EarningsGroupBox.Padding = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.EarningsGroupBox.Size = New System.Drawing.Size(753, 162)
        Me.EarningsGroupBox.TabIndex = 2
        Me.EarningsGroupBox.TabStop = False
        Me.EarningsGroupBox.Text = "&Earnings"
        '
        'EarningsPanel
        '
        Me.EarningsPanel.AutoScroll = True
        Me.EarningsPanel.AutoSize = True
        Me.EarningsPanel.BackColor = System.Drawing.SystemColors.Control
        Me.EarningsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EarningsPanel.Location = New System.Drawing.Point(1, 30)
        Me.EarningsPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.EarningsPanel.Name = "EarningsPanel"
        Me.EarningsPanel.Size = New System.Drawing.Size(751, 131)
        Me.EarningsPanel.TabIndex = 1
        '
        'StateFlowLayoutPanel
        '
        Me.StateFlowLayoutPanel.Controls.Add(Me.StatePbYTD)
        Me.StateFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StateFlowLayoutPanel.Location = New System.Drawing.Point(3, 3)
        Me.StateFlowLayoutPanel.Name = "StateFlowLayoutPanel"
        Me.StateFlowLayoutPanel.Size = New System.Drawing.Size(747, 74)
        Me.StateFlowLayoutPanel.TabIndex = 0
        '
        'TaxesGroupBox
        '
        Me.TaxesGroupBox.Controls.Add(Me.TaxesFlowLayoutPanel)
        Me.TaxesGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TaxesGroupBox.Location = New System.Drawing.Point(3, 83)
        Me.TaxesGroupBox.Name = "TaxesGroupBox"
        Me.TaxesGroupBox.Size = New System.Drawing.Size(747, 60)
        Me.TaxesGroupBox.TabIndex = 1
        Me.TaxesGroupBox.TabStop = False
        Me.TaxesGroupBox.Text = "Taxes"
        '
        'TaxesFlowLayoutPanel
        '
        Me.TaxesFlowLayoutPanel.Controls.Add(Me.WHPbRWResults)
        Me.TaxesFlowLayoutPanel.Controls.Add(Me.AeicPbRWResults)
        Me.TaxesFlowLayoutPanel.Controls.Add(Me.LocalTax1PbRWResults)
        Me.TaxesFlowLayoutPanel.Controls.Add(Me.LocalTax2PbRWResults)
        Me.TaxesFlowLayoutPanel.Controls.Add(Me.LocalTax3PbRWResults)
        Me.TaxesFlowLayoutPanel.Controls.Add(Me.LocalTax4PbRWResults)
        Me.TaxesFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TaxesFlowLayoutPanel.Location = New System.Drawing.Point(3, 16)
        Me.TaxesFlowLayoutPanel.Name = "TaxesFlowLayoutPanel"
        Me.TaxesFlowLayoutPanel.Size = New System.Drawing.Size(741, 41)
        Me.TaxesFlowLayoutPanel.TabIndex = 0
        '
        'AlteviaEarnlineDesc1
        '
        Me.AlteviaEarnlineDesc1.Accounting = True
        Me.AlteviaEarnlineDesc1.AutoSize = True
        Me.AlteviaEarnlineDesc1.BackColor = System.Drawing.SystemColors.Control
        Me.AlteviaEarnlineDesc1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AlteviaEarnlineDesc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlteviaEarnlineDesc1.Location = New System.Drawing.Point(1, 17)
        Me.AlteviaEarnlineDesc1.Margin = New System.Windows.Forms.Padding(0)
        Me.AlteviaEarnlineDesc1.Name = "AlteviaEarnlineDesc1"
        Me.AlteviaEarnlineDesc1.Size = New System.Drawing.Size(751, 13)
        Me.AlteviaEarnlineDesc1.TabIndex = 0
        Me.AlteviaEarnlineDesc1.TabStop = False
        '
        'StatePbYTD
        '
        Me.StatePbYTD.Location = New System.Drawing.Point(3, 3)
        Me.StatePbYTD.Name = "StatePbYTD"
        Me.StatePbYTD.Size = New System.Drawing.Size(165, 23)
        Me.StatePbYTD.TabIndex = 3
        '
        'WHPbRWResults
        '
        Me.WHPbRWResults.AutoSize = True
        Me.WHPbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.WHPbRWResults.Location = New System.Drawing.Point(10, 1)
        Me.WHPbRWResults.LowLevelTax = Nothing
        Me.WHPbRWResults.Margin = New System.Windows.Forms.Padding(10, 1, 1, 1)
        Me.WHPbRWResults.Name = "WHPbRWResults"
        Me.WHPbRWResults.ResultName = "Withholding"
        Me.WHPbRWResults.ResultValue = 0.0R
        Me.WHPbRWResults.Size = New System.Drawing.Size(0, 33)
        Me.WHPbRWResults.TabIndex = 0
        '
        'AeicPbRWResults
        '
        Me.AeicPbRWResults.AutoSize = True
        Me.AeicPbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.AeicPbRWResults.Location = New System.Drawing.Point(21, 1)
        Me.AeicPbRWResults.LowLevelTax = Nothing
        Me.AeicPbRWResults.Margin = New System.Windows.Forms.Padding(10, 1, 1, 1)
        Me.AeicPbRWResults.Name = "AeicPbRWResults"
        Me.AeicPbRWResults.ResultName = "AEIC"
        Me.AeicPbRWResults.ResultValue = 0.0R
        Me.AeicPbRWResults.Size = New System.Drawing.Size(0, 33)
        Me.AeicPbRWResults.TabIndex = 1
        '
        'LocalTax1PbRWResults
        '
        Me.LocalTax1PbRWResults.AutoSize = True
        Me.LocalTax1PbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.LocalTax1PbRWResults.Location = New System.Drawing.Point(32, 1)
        Me.LocalTax1PbRWResults.LowLevelTax = Nothing
        Me.LocalTax1PbRWResults.Margin = New System.Windows.Forms.Padding(10, 1, 1, 1)
        Me.LocalTax1PbRWResults.Name = "LocalTax1PbRWResults"
        Me.LocalTax1PbRWResults.ResultName = "Local Tax 1"
        Me.LocalTax1PbRWResults.ResultValue = 0.0R
        Me.LocalTax1PbRWResults.Size = New System.Drawing.Size(0, 33)
        Me.LocalTax1PbRWResults.TabIndex = 2
        '
        'LocalTax2PbRWResults
        '
        Me.LocalTax2PbRWResults.AutoSize = True
        Me.LocalTax2PbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.LocalTax2PbRWResults.Location = New System.Drawing.Point(43, 1)
        Me.LocalTax2PbRWResults.LowLevelTax = Nothing
        Me.LocalTax2PbRWResults.Margin = New System.Windows.Forms.Padding(10, 1, 1, 1)
        Me.LocalTax2PbRWResults.Name = "LocalTax2PbRWResults"
        Me.LocalTax2PbRWResults.ResultName = "Local Tax 2"
        Me.LocalTax2PbRWResults.ResultValue = 0.0R
        Me.LocalTax2PbRWResults.Size = New System.Drawing.Size(0, 33)
        Me.LocalTax2PbRWResults.TabIndex = 3
        '
        'LocalTax3PbRWResults
        '
        Me.LocalTax3PbRWResults.AutoSize = True
        Me.LocalTax3PbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.LocalTax3PbRWResults.Location = New System.Drawing.Point(54, 1)
        Me.LocalTax3PbRWResults.LowLevelTax = Nothing
        Me.LocalTax3PbRWResults.Margin = New System.Windows.Forms.Padding(10, 1, 1, 1)
        Me.LocalTax3PbRWResults.Name = "LocalTax3PbRWResults"
        Me.LocalTax3PbRWResults.ResultName = "Local Tax 3"
        Me.LocalTax3PbRWResults.ResultValue = 0.0R
        Me.LocalTax3PbRWResults.Size = New System.Drawing.Size(0, 33)
        Me.LocalTax3PbRWResults.TabIndex = 4
        '
        'LocalTax4PbRWResults
        '
        Me.LocalTax4PbRWResults.AutoSize = True
        Me.LocalTax4PbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.LocalTax4PbRWResults.Location = New System.Drawing.Point(65, 1)
        Me.LocalTax4PbRWResults.LowLevelTax = Nothing
        Me.LocalTax4PbRWResults.Margin = New System.Windows.Forms.Padding(10, 1, 1, 1)
        Me.LocalTax4PbRWResults.Name = "LocalTax4PbRWResults"
        Me.LocalTax4PbRWResults.ResultName = "Local Tax 4"
        Me.LocalTax4PbRWResults.ResultValue = 0.0R
        Me.LocalTax4PbRWResults.Size = New System.Drawing.Size(0, 33)
        Me.LocalTax4PbRWResults.TabIndex = 5
        '
        'pbStatePage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.StateTableLayoutPanel)
        Me.Name = "pbStatePage"
        Me.Size = New System.Drawing.Size(753, 308)
        Me.StateTableLayoutPanel.ResumeLayout(False)
        Me.StateTableLayoutPanel.PerformLayout()
        Me.EarningsGroupBox.ResumeLayout(False)
        Me.EarningsGroupBox.PerformLayout()
        Me.StateFlowLayoutPanel.ResumeLayout(False)
        Me.TaxesGroupBox.ResumeLayout(False)
        Me.TaxesFlowLayoutPanel.ResumeLayout(False)
        Me.TaxesFlowLayoutPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StateTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents StateFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TaxesGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TaxesFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents StatePbYTD As altevia.PayBreezeII.pbYTD
    Friend WithEvents WHPbRWResults As altevia.PayBreezeII.pbRWResults
    Friend WithEvents AeicPbRWResults As altevia.PayBreezeII.pbRWResults
    Friend WithEvents LocalTax1PbRWResults As altevia.PayBreezeII.pbRWResults
    Friend WithEvents LocalTax2PbRWResults As altevia.PayBreezeII.pbRWResults
    Friend WithEvents LocalTax3PbRWResults As altevia.PayBreezeII.pbRWResults
    Friend WithEvents LocalTax4PbRWResults As altevia.PayBreezeII.pbRWResults
    Friend WithEvents EarningsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents EarningsPanel As System.Windows.Forms.Panel
    Friend WithEvents AlteviaEarnlineDesc1 As pbEarnlineDesc
End Class
