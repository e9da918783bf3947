Option Compare Text

''' <summary>
''' Employee information for the earnings statement, the summary and the output file: edits
''' gPayee. OK stores the fields; Cancel leaves gPayee as it was, memo included. The check number
''' is saved to the settings when the main window closes.
''' </summary>
Friend Class Employee
    Inherits BaseWin

    Friend WithEvents NameTextBox, IdTextBox, SSNTextBox, AddrTextBox, CityTextBox, StateTextBox, ZipTextBox, RemarksTextBox, PrefixTextBox, SuffixTextBox As TextBox
    Friend WithEvents CheckNumNumericUpDown As NumericUpDown
    Friend WithEvents CatchupEligibleCheckBox As CheckBox
    Friend WithEvents YTD401kPbNumTextBox, YTDCatchupPbNumTextBox As pbNumTextBox
    Friend WithEvents MemoButton, OkButton, Cancel_Button As Button
    ' The memo as edited in MemoForm; gPayee.Memo gets it only on OK.
    Private mMemo As String

    ''' <summary>
    ''' The layout is built before the font is applied, so ChangeFont reaches every control that
    ''' InitializeComponent creates.
    ''' </summary>
    Friend Sub New()
        InitializeComponent()
        pbGlobal.ChangeFont(Me, pbGlobal.gCurrentFont)
    End Sub

    Private Sub InitializeComponent()
        Dim Table As New TableLayoutPanel With {.ColumnCount = 2, .AutoSize = True, .Dock = DockStyle.Fill, .Padding = New Padding(6)}
        NameTextBox = AddRow(Table, "Name:", New TextBox)
        IdTextBox = AddRow(Table, "ID:", New TextBox)
        SSNTextBox = AddRow(Table, "SSN:", New TextBox)
        AddrTextBox = AddRow(Table, "Address:", New TextBox)
        CityTextBox = AddRow(Table, "City:", New TextBox)
        StateTextBox = AddRow(Table, "State:", New TextBox)
        ZipTextBox = AddRow(Table, "Zip:", New TextBox)
        RemarksTextBox = AddRow(Table, "Remarks:", New TextBox)
        PrefixTextBox = AddRow(Table, "Check Prefix:", New TextBox)
        CheckNumNumericUpDown = AddRow(Table, "Check Number:", New NumericUpDown With {.Maximum = Integer.MaxValue})
        SuffixTextBox = AddRow(Table, "Check Suffix:", New TextBox)
        CatchupEligibleCheckBox = AddRow(Table, "401(k) Catch-up:", New CheckBox With {.Text = "Eligible"})
        YTD401kPbNumTextBox = AddRow(Table, "401(k) YTD:", New pbNumTextBox)
        YTDCatchupPbNumTextBox = AddRow(Table, "Catch-up YTD:", New pbNumTextBox)
        MemoButton = New Button With {.Text = "Memo..."}
        OkButton = New Button With {.Text = "OK"}
        Cancel_Button = New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        Dim Buttons As New FlowLayoutPanel With {.AutoSize = True, .Anchor = AnchorStyles.None}
        Buttons.Controls.AddRange(New Control() {MemoButton, OkButton, Cancel_Button})
        Table.Controls.Add(Buttons)
        Table.SetColumnSpan(Buttons, 2)
        Me.Controls.Add(Table)
        Me.Name = "Employee"
        Me.Text = "Employee Information"
        Me.AcceptButton = OkButton
        Me.CancelButton = Cancel_Button
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.AutoSize = True
        Me.AutoSizeMode = AutoSizeMode.GrowAndShrink
    End Sub

    ''' <summary>
    ''' Each call adds a right-anchored caption and then the field. With two columns, the caption
    ''' sits left of its field on one row. The field comes back typed as T, so the caller assigns it
    ''' without a cast.
    ''' </summary>
    Private Function AddRow(Of T As Control)(ByVal Table As TableLayoutPanel, ByVal Caption As String, ByVal Field As T) As T
        Table.Controls.Add(New Label With {.Text = Caption, .AutoSize = True, .Anchor = AnchorStyles.Right})
        Field.Width = 200
        Table.Controls.Add(Field)
        Return Field
    End Function

    ''' <summary>
    ''' Each load copies gPayee into the fields. The memo goes to mMemo, so MemoForm edits a copy
    ''' until OK.
    ''' </summary>
    Private Sub Employee_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        With gPayee
            NameTextBox.Text = .Name
            IdTextBox.Text = .Id
            SSNTextBox.Text = .SSN
            AddrTextBox.Text = .Addr
            CityTextBox.Text = .City
            StateTextBox.Text = .State
            ZipTextBox.Text = .Zip
            RemarksTextBox.Text = .Rmks
            PrefixTextBox.Text = .CkPrefix
            ' Value must lie between the box's Minimum of 0 and the Integer.MaxValue maximum; a
            ' CkNum outside that makes NumericUpDown throw.
            CheckNumNumericUpDown.Value = .CkNum
            SuffixTextBox.Text = .CkSuffix
            CatchupEligibleCheckBox.Checked = .Catchup401Elegible
            YTD401kPbNumTextBox.Text = .Contribution401kYTDAmt.ToString
            YTDCatchupPbNumTextBox.Text = .ContributionCatchup401kYTDAmt.ToString
            mMemo = .Memo
        End With
    End Sub

    Private Sub MemoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MemoButton.Click
        Dim Memo As New MemoForm
        ' Set before showing, so MemoForm's Defaults puts this memo back.
        Memo.MemoPbRichTextBox.Text = mMemo
        ' Only an OK from MemoForm replaces mMemo; any other result keeps the earlier text.
        If Memo.ShowDialog(Me) = DialogResult.OK Then mMemo = Memo.MemoPbRichTextBox.Text
        Memo.Dispose()
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        With gPayee
            .Name = NameTextBox.Text
            .Id = IdTextBox.Text
            .SSN = SSNTextBox.Text
            .Addr = AddrTextBox.Text
            .City = CityTextBox.Text
            .State = StateTextBox.Text
            .Zip = ZipTextBox.Text
            .Rmks = RemarksTextBox.Text
            .CkPrefix = PrefixTextBox.Text
            ' The box's range of 0 to Integer.MaxValue keeps this conversion within Integer.
            .CkNum = CInt(CheckNumNumericUpDown.Value)
            .CkSuffix = SuffixTextBox.Text
            .Catchup401Elegible = CatchupEligibleCheckBox.Checked
            .Contribution401kYTDAmt = YTD401kPbNumTextBox.DoubleValue
            .ContributionCatchup401kYTDAmt = YTDCatchupPbNumTextBox.DoubleValue
            .Memo = mMemo
        End With
        ' Setting DialogResult closes the modal dialog with OK. Cancel_Button closes it through
        ' its own DialogResult without running this handler, so gPayee keeps its values.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
