Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbRevHistHeader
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.CommentLabel = New System.Windows.Forms.Label()
        Me.EffLabel = New System.Windows.Forms.Label()
        Me.JurLabel = New System.Windows.Forms.Label()
        Me.RevLabel = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CommentLabel, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EffLabel, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.JurLabel, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.RevLabel, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(762, 31)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'CommentLabel
        '
        Me.CommentLabel.AutoSize = True
        Me.CommentLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CommentLabel.Location = New System.Drawing.Point(199, 0)
        Me.CommentLabel.Name = "CommentLabel"
        Me.CommentLabel.Size = New System.Drawing.Size(560, 31)
        Me.CommentLabel.TabIndex = 4
        Me.CommentLabel.Text = "Comments"
        Me.CommentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EffLabel
        '
        Me.EffLabel.AutoSize = True
        Me.EffLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EffLabel.Location = New System.Drawing.Point(139, 0)
        Me.EffLabel.Name = "EffLabel"
        Me.EffLabel.Size = New System.Drawing.Size(54, 31)
        Me.EffLabel.TabIndex = 3
        Me.EffLabel.Text = "Effective"
        Me.EffLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JurLabel
        '
        Me.JurLabel.AutoSize = True
        Me.JurLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JurLabel.Location = New System.Drawing.Point(63, 0)
        Me.JurLabel.Name = "JurLabel"
        Me.JurLabel.Size = New System.Drawing.Size(70, 31)
        Me.JurLabel.TabIndex = 2
        Me.JurLabel.Text = "Jurisdiction"
        Me.JurLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RevLabel
        '
        Me.RevLabel.AutoSize = True
        Me.RevLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RevLabel.Location = New System.Drawing.Point(3, 0)
        Me.RevLabel.Name = "RevLabel"
        Me.RevLabel.Size = New System.Drawing.Size(54, 31)
        Me.RevLabel.TabIndex = 1
        Me.RevLabel.Text = "Revision"
        Me.RevLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRevHistHeader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "pbRevHistHeader"
        Me.Size = New System.Drawing.Size(762, 31)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CommentLabel As System.Windows.Forms.Label
    Friend WithEvents EffLabel As System.Windows.Forms.Label
    Friend WithEvents JurLabel As System.Windows.Forms.Label
    Friend WithEvents RevLabel As System.Windows.Forms.Label

End Class
