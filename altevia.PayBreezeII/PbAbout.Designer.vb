<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PbAbout
    Inherits System.Windows.Forms.Form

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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.EditionLabel = New System.Windows.Forms.Label
        Me._lblAltevia_7 = New System.Windows.Forms.Label
        Me._lblAltevia_6 = New System.Windows.Forms.Label
        Me._lblAltevia_3 = New System.Windows.Forms.Label
        Me._lblAltevia_2 = New System.Windows.Forms.Label
        Me._lblAltevia_1 = New System.Windows.Forms.Label
        Me._lblAltevia_0 = New System.Windows.Forms.Label
        Me.PbVersionLabel = New System.Windows.Forms.Label
        Me.OkButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Brush Script MT", 41.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(444, 83)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "PayBreeze!"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(331, 7)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(35, 19)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "TM"
        '
        'EditionLabel
        '
        Me.EditionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.EditionLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditionLabel.ForeColor = System.Drawing.Color.White
        Me.EditionLabel.Location = New System.Drawing.Point(0, 83)
        Me.EditionLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.EditionLabel.Name = "EditionLabel"
        Me.EditionLabel.Size = New System.Drawing.Size(444, 20)
        Me.EditionLabel.TabIndex = 3
        Me.EditionLabel.Text = "Edition: {0}; Tax Table Revision: {1}"
        Me.EditionLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblAltevia_7
        '
        Me._lblAltevia_7.BackColor = System.Drawing.Color.Transparent
        Me._lblAltevia_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblAltevia_7.Dock = System.Windows.Forms.DockStyle.Top
        Me._lblAltevia_7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAltevia_7.ForeColor = System.Drawing.Color.White
        Me._lblAltevia_7.Location = New System.Drawing.Point(0, 203)
        Me._lblAltevia_7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._lblAltevia_7.Name = "_lblAltevia_7"
        Me._lblAltevia_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblAltevia_7.Size = New System.Drawing.Size(444, 20)
        Me._lblAltevia_7.TabIndex = 19
        Me._lblAltevia_7.Text = "    Fax: (555) 010-0199"
        Me._lblAltevia_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblAltevia_6
        '
        Me._lblAltevia_6.BackColor = System.Drawing.Color.Transparent
        Me._lblAltevia_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblAltevia_6.Dock = System.Windows.Forms.DockStyle.Top
        Me._lblAltevia_6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAltevia_6.ForeColor = System.Drawing.Color.White
        Me._lblAltevia_6.Location = New System.Drawing.Point(0, 223)
        Me._lblAltevia_6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._lblAltevia_6.Name = "_lblAltevia_6"
        Me._lblAltevia_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblAltevia_6.Size = New System.Drawing.Size(444, 20)
        Me._lblAltevia_6.TabIndex = 18
        Me._lblAltevia_6.Text = "www.vendor-site.example"
        Me._lblAltevia_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblAltevia_3
        '
        Me._lblAltevia_3.BackColor = System.Drawing.Color.Transparent
        Me._lblAltevia_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblAltevia_3.Dock = System.Windows.Forms.DockStyle.Top
        Me._lblAltevia_3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAltevia_3.ForeColor = System.Drawing.Color.White
        Me._lblAltevia_3.Location = New System.Drawing.Point(0, 183)
        Me._lblAltevia_3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._lblAltevia_3.Name = "_lblAltevia_3"
        Me._lblAltevia_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblAltevia_3.Size = New System.Drawing.Size(444, 20)
        Me._lblAltevia_3.TabIndex = 16
        Me._lblAltevia_3.Text = "Phone: (555) 010-0100"
        Me._lblAltevia_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblAltevia_2
        '
        Me._lblAltevia_2.BackColor = System.Drawing.Color.Transparent
        Me._lblAltevia_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblAltevia_2.Dock = System.Windows.Forms.DockStyle.Top
        Me._lblAltevia_2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAltevia_2.ForeColor = System.Drawing.Color.White
        Me._lblAltevia_2.Location = New System.Drawing.Point(0, 163)
        Me._lblAltevia_2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._lblAltevia_2.Name = "_lblAltevia_2"
        Me._lblAltevia_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblAltevia_2.Size = New System.Drawing.Size(444, 20)
        Me._lblAltevia_2.TabIndex = 14
        Me._lblAltevia_2.Text = "Anytown, ST  00000-0100"
        Me._lblAltevia_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblAltevia_1
        '
        Me._lblAltevia_1.BackColor = System.Drawing.Color.Transparent
        Me._lblAltevia_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblAltevia_1.Dock = System.Windows.Forms.DockStyle.Top
        Me._lblAltevia_1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAltevia_1.ForeColor = System.Drawing.Color.White
        Me._lblAltevia_1.Location = New System.Drawing.Point(0, 143)
        Me._lblAltevia_1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._lblAltevia_1.Name = "_lblAltevia_1"
        Me._lblAltevia_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblAltevia_1.Size = New System.Drawing.Size(444, 20)
        Me._lblAltevia_1.TabIndex = 13
        Me._lblAltevia_1.Text = "P.O. Box 100"
        Me._lblAltevia_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblAltevia_0
        '
        Me._lblAltevia_0.BackColor = System.Drawing.Color.Transparent
        Me._lblAltevia_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblAltevia_0.Dock = System.Windows.Forms.DockStyle.Top
        Me._lblAltevia_0.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAltevia_0.ForeColor = System.Drawing.Color.White
        Me._lblAltevia_0.Location = New System.Drawing.Point(0, 123)
        Me._lblAltevia_0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._lblAltevia_0.Name = "_lblAltevia_0"
        Me._lblAltevia_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblAltevia_0.Size = New System.Drawing.Size(444, 20)
        Me._lblAltevia_0.TabIndex = 12
        Me._lblAltevia_0.Text = "(c) {0} Example Software Inc."
        Me._lblAltevia_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PbVersionLabel
        '
        Me.PbVersionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.PbVersionLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PbVersionLabel.ForeColor = System.Drawing.Color.White
        Me.PbVersionLabel.Location = New System.Drawing.Point(0, 103)
        Me.PbVersionLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PbVersionLabel.Name = "PbVersionLabel"
        Me.PbVersionLabel.Size = New System.Drawing.Size(444, 20)
        Me.PbVersionLabel.TabIndex = 20
        Me.PbVersionLabel.Text = "PayBreeze Interface Version:{0}.{1:00}"
        Me.PbVersionLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OkButton
        '
        Me.OkButton.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.OkButton.Location = New System.Drawing.Point(176, 280)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 21
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = False
        '
        'PbAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(444, 329)
        Me.ControlBox = False
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me._lblAltevia_6)
        Me.Controls.Add(Me._lblAltevia_7)
        Me.Controls.Add(Me._lblAltevia_3)
        Me.Controls.Add(Me._lblAltevia_2)
        Me.Controls.Add(Me._lblAltevia_1)
        Me.Controls.Add(Me._lblAltevia_0)
        Me.Controls.Add(Me.PbVersionLabel)
        Me.Controls.Add(Me.EditionLabel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PbAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EditionLabel As System.Windows.Forms.Label
    Public WithEvents _lblAltevia_7 As System.Windows.Forms.Label
    Public WithEvents _lblAltevia_6 As System.Windows.Forms.Label
    Public WithEvents _lblAltevia_3 As System.Windows.Forms.Label
    Public WithEvents _lblAltevia_2 As System.Windows.Forms.Label
    Public WithEvents _lblAltevia_1 As System.Windows.Forms.Label
    Public WithEvents _lblAltevia_0 As System.Windows.Forms.Label
    Friend WithEvents PbVersionLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
End Class
