''' <summary>
''' Dialog for editing memo text: the text present when the form loads is kept so the Defaults
''' button can restore it, and OK or Cancel closes the form with a matching DialogResult for the
''' caller to read.
''' </summary>
Friend Class MemoForm
  Inherits altevia.PayBreezeII.BaseWin

  Private OldText As String

  Friend Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    pbGlobal.ChangeFont(Me, pbGlobal.gCurrentFont)
    'set default font for text editing to make it more readable
    MemoPbRichTextBox.rtb.Font = New Font("Courier New", 10, FontStyle.Regular)
    MemoPbRichTextBox.rtb.ForeColor = Color.Black

  End Sub

  Private Sub frmMemo_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
    ' Load runs after the constructor, so text the caller puts in before showing is what gets
    ' kept.
    OldText = MemoPbRichTextBox.Text
  End Sub

  Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub DefaultsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DefaultsButton.Click
    ' Discards all edits made since the form loaded.
    MemoPbRichTextBox.Text = OldText
  End Sub

End Class
