<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RevHist
    Inherits altevia.PayBreezeII.BaseWin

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
        Me.RevTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.RevHistHeader = New altevia.PayBreezeII.pbRevHistHeader()
        Me.RevisionsDataSet1 = New altevia.PayBreezeII.RevisionsDataSet()
        CType(Me.RevisionsDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RevTableLayoutPanel
        '
        Me.RevTableLayoutPanel.AutoScroll = True
        Me.RevTableLayoutPanel.ColumnCount = 4
        Me.RevTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.RevTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.RevTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.RevTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.0!))
        Me.RevTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RevTableLayoutPanel.Location = New System.Drawing.Point(0, 31)
        Me.RevTableLayoutPanel.Name = "RevTableLayoutPanel"
        Me.RevTableLayoutPanel.RowCount = 0
        Me.RevTableLayoutPanel.Size = New System.Drawing.Size(762, 235)
        Me.RevTableLayoutPanel.TabIndex = 1
        '
        'RevHistHeader
        '
        Me.RevHistHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.RevHistHeader.Location = New System.Drawing.Point(0, 0)
        Me.RevHistHeader.Name = "RevHistHeader"
        Me.RevHistHeader.Size = New System.Drawing.Size(762, 31)
        Me.RevHistHeader.TabIndex = 0
        '
        'RevisionsDataSet1
        '
        Me.RevisionsDataSet1.DataSetName = "RevisionsDataSet"
        Me.RevisionsDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RevHist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 266)
        Me.Controls.Add(Me.RevTableLayoutPanel)
        Me.Controls.Add(Me.RevHistHeader)
        Me.Name = "RevHist"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Revision History"
        CType(Me.RevisionsDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RevTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RevHistHeader As altevia.PayBreezeII.pbRevHistHeader
    Friend WithEvents RevisionsDataSet1 As altevia.PayBreezeII.RevisionsDataSet
End Class
