<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Analyse401
    Inherits BaseWin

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
        Me.ResultsListView = New System.Windows.Forms.ListView()
        Me.RateColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.PerCheckColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.PerYearColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.MatchColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.NetPayColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.ButtonFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SetupButton = New System.Windows.Forms.Button()
        Me.ButtonFlowLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ResultsListView
        '
        Me.ResultsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.RateColumnHeader, Me.PerCheckColumnHeader, Me.PerYearColumnHeader, Me.MatchColumnHeader, Me.NetPayColumnHeader})
        Me.ResultsListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultsListView.FullRowSelect = True
        Me.ResultsListView.GridLines = True
        Me.ResultsListView.Location = New System.Drawing.Point(0, 0)
        Me.ResultsListView.Name = "ResultsListView"
        Me.ResultsListView.Size = New System.Drawing.Size(584, 361)
        Me.ResultsListView.TabIndex = 0
        Me.ResultsListView.UseCompatibleStateImageBehavior = False
        Me.ResultsListView.View = System.Windows.Forms.View.Details
        '
        'RateColumnHeader
        '
        Me.RateColumnHeader.Text = "Rate"
        Me.RateColumnHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.RateColumnHeader.Width = 70
        '
        'PerCheckColumnHeader
        '
        Me.PerCheckColumnHeader.Text = "Employee per Check"
        Me.PerCheckColumnHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PerCheckColumnHeader.Width = 125
        '
        'PerYearColumnHeader
        '
        Me.PerYearColumnHeader.Text = "Employee per Year"
        Me.PerYearColumnHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PerYearColumnHeader.Width = 125
        '
        'MatchColumnHeader
        '
        Me.MatchColumnHeader.Text = "Company Match per Year"
        Me.MatchColumnHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MatchColumnHeader.Width = 145
        '
        'NetPayColumnHeader
        '
        Me.NetPayColumnHeader.Text = "Net Pay"
        Me.NetPayColumnHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NetPayColumnHeader.Width = 100
        '
        'ButtonFlowLayoutPanel
        '
        Me.ButtonFlowLayoutPanel.AutoSize = True
        Me.ButtonFlowLayoutPanel.Controls.Add(Me.CloseButton)
        Me.ButtonFlowLayoutPanel.Controls.Add(Me.SetupButton)
        Me.ButtonFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonFlowLayoutPanel.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.ButtonFlowLayoutPanel.Location = New System.Drawing.Point(0, 361)
        Me.ButtonFlowLayoutPanel.Name = "ButtonFlowLayoutPanel"
        Me.ButtonFlowLayoutPanel.Size = New System.Drawing.Size(584, 35)
        Me.ButtonFlowLayoutPanel.TabIndex = 1
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(494, 3)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(87, 29)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.Text = "&Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'SetupButton
        '
        Me.SetupButton.Location = New System.Drawing.Point(401, 3)
        Me.SetupButton.Name = "SetupButton"
        Me.SetupButton.Size = New System.Drawing.Size(87, 29)
        Me.SetupButton.TabIndex = 0
        Me.SetupButton.Text = "&Setup..."
        Me.SetupButton.UseVisualStyleBackColor = True
        '
        'Analyse401
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(584, 396)
        Me.Controls.Add(Me.ResultsListView)
        Me.Controls.Add(Me.ButtonFlowLayoutPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Analyse401"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "401(k) Assistant"
        Me.ButtonFlowLayoutPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ResultsListView As System.Windows.Forms.ListView
    Friend WithEvents RateColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents PerCheckColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents PerYearColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents MatchColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents NetPayColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButtonFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents SetupButton As System.Windows.Forms.Button
End Class
