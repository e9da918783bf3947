<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaxTables
    Inherits BaseOutput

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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.FileRadioButton = New System.Windows.Forms.RadioButton
        Me.ReportRadioButton = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.StatesCheckedListBox = New System.Windows.Forms.CheckedListBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.AllButton = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FileRadioButton)
        Me.GroupBox1.Controls.Add(Me.ReportRadioButton)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 31)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(658, 46)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Create Report or File"
        '
        'FileRadioButton
        '
        Me.FileRadioButton.AutoSize = True
        Me.FileRadioButton.Location = New System.Drawing.Point(231, 20)
        Me.FileRadioButton.Name = "FileRadioButton"
        Me.FileRadioButton.Size = New System.Drawing.Size(188, 21)
        Me.FileRadioButton.TabIndex = 1
        Me.FileRadioButton.TabStop = True
        Me.FileRadioButton.Text = "Create Tab Delimited File"
        Me.FileRadioButton.UseVisualStyleBackColor = True
        '
        'ReportRadioButton
        '
        Me.ReportRadioButton.AutoSize = True
        Me.ReportRadioButton.Location = New System.Drawing.Point(71, 20)
        Me.ReportRadioButton.Name = "ReportRadioButton"
        Me.ReportRadioButton.Size = New System.Drawing.Size(118, 21)
        Me.ReportRadioButton.TabIndex = 0
        Me.ReportRadioButton.TabStop = True
        Me.ReportRadioButton.Text = "Create Report"
        Me.ReportRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox2.Controls.Add(Me.StatesCheckedListBox)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 77)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(658, 248)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Entities"
        '
        'StatesCheckedListBox
        '
        Me.StatesCheckedListBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatesCheckedListBox.FormattingEnabled = True
        Me.StatesCheckedListBox.Location = New System.Drawing.Point(3, 18)
        Me.StatesCheckedListBox.MultiColumn = True
        Me.StatesCheckedListBox.Name = "StatesCheckedListBox"
        Me.StatesCheckedListBox.Size = New System.Drawing.Size(652, 191)
        Me.StatesCheckedListBox.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.AllButton, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Button2, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 209)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(652, 36)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'AllButton
        '
        Me.AllButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AllButton.Location = New System.Drawing.Point(118, 4)
        Me.AllButton.Margin = New System.Windows.Forms.Padding(4)
        Me.AllButton.Name = "AllButton"
        Me.AllButton.Size = New System.Drawing.Size(89, 28)
        Me.AllButton.TabIndex = 0
        Me.AllButton.Text = "Mark All"
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.Button2.Location = New System.Drawing.Point(444, 4)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 28)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Clear All"
        '
        'TaxTables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(658, 382)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "TaxTables"
        Me.Text = "Tax Tables"
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FileRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ReportRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents StatesCheckedListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AllButton As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
