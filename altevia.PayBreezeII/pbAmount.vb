' Edits one amount or percentage prompt through a labelled number text box and writes each edit
' into the tax prompt values before recalculating. A percentage is shown multiplied by 100 and
' stored divided by 100. The constructor, Enter and Leave all rewrite the box text themselves.
' They set mSkipChange around the rewrite so TextChanged does not store or recalculate from text
' that is only being reformatted. Option Compare Text makes string comparisons in the file
' case-insensitive.
Option Compare Text

Imports Altevia.TaxEngine

Public Class pbAmount
    Inherits pbUIUserControl

    Private mIsRate As Boolean = False            'Flag to indicate whether the text box is contining a rate or an amount
    Private mSkipChange As Boolean = False        'Determines if AmtPbNumTextBox TextChange event should be skipped
    Private mRateFormat As String = "#0.00##"     'Format to use for a rate
    Private mAmtFormat As String = "C"            'Format to use for a currency value

#Region "Constructors"
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub New(ByVal Eng As Wrapper.TaxWrapper, ByVal Prompt As pbInterfaces.IPrompt, ByVal Tax As pbInterfaces.ITax, ByVal fnt As Font)
        InitializeComponent()

        mEngine = Eng
        mPrompt = Prompt
        mTax = Tax

        ChangeFont(Me.Controls, fnt)
        ' Guards the setup below so that setting the default text does not store a value or run
        ' Calculate.
        mSkipChange = True
        If Prompt.ValueType = pbInterfaces.pbPromptValueType.Percentage Then
            Me.IsRate = True
        End If
        If Prompt.ValueType = pbInterfaces.pbPromptValueType.Currency Then
            ' Currency prompts switch from the "C" format to one without a currency symbol.
            mAmtFormat = "#,##0.00"
        End If

        If Me.IsRate Then
            ' Example: a default of 0.05 becomes 5, which is shown as "5.00"; 0.123456 is shown as
            ' "12.3456".
            Me.AmtPbNumTextBox.Text = Format(CDbl(mPrompt.DeftValue) * 100, mRateFormat)
        Else
            Me.AmtPbNumTextBox.Text = Format(mPrompt.DeftValue, mAmtFormat)
        End If
        Me.AmtLabel.Text = Prompt.Desc
        mSkipChange = False
    End Sub
#End Region 'Constructor

#Region "Properties"
    Public Property IsRate() As Boolean
        Get
            Return mIsRate
        End Get
        Set(ByVal value As Boolean)
            mIsRate = value
            If mIsRate Then               'Contains a Rate
                AmtPbNumTextBox.AllowSeparator = False
                AmtPbNumTextBox.IsRate = True
            Else                          'Contains an Amount
                AmtPbNumTextBox.AllowSeparator = True
                AmtPbNumTextBox.IsRate = False
            End If
            SetMaxWidth()                  'Set the width of the control
        End Set
    End Property
#End Region 'Properties

    ''' <summary>
    ''' The width is the larger of the label text plus 10 pixels and a sample widest value. The
    ''' sample is "100.00" for a rate, because 99.99999 rounds at four decimals, and "9,999,999.99"
    ''' for an amount in "#,##0.00".
    ''' </summary>
    Private Sub SetMaxWidth()
        Using LblGraphics As Graphics = AmtLabel.CreateGraphics
            Me.MaxWidth = LblGraphics.MeasureString(Prompt.Desc, AmtLabel.Font).ToSize.Width + 10
        End Using
        Dim TmpStr As String
        If Me.IsRate Then                'Contains a Rate
            TmpStr = Format(99.99999, mRateFormat)
        Else                             'Contains an Amount
            TmpStr = Format(9999999.99, mAmtFormat)
        End If
        Dim ValWith As Integer
        Using TxtGraphics As Graphics = AmtPbNumTextBox.CreateGraphics
            ValWith = TxtGraphics.MeasureString(TmpStr, AmtPbNumTextBox.Font).ToSize.Width
        End Using
        Me.MaxWidth = Math.Max(Me.MaxWidth, ValWith)
        Me.Width = Me.MaxWidth
    End Sub

    Private Sub AmtPbNumTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmtPbNumTextBox.Enter
        mSkipChange = True
        Dim txtbox As TextBox = CType(sender, pbNumTextBox)
        ' Commas are removed so the text being edited holds plain digits. The guard keeps this
        ' rewrite from triggering a recalculation.
        txtbox.Text = txtbox.Text.Replace(",", "")   'Remove any commas

        ' A selection the user already made is kept; otherwise the whole text is selected.
        If txtbox.SelectedText = "" Then
            txtbox.SelectionStart = 0
            txtbox.SelectionLength = CType(sender, pbNumTextBox).Text.Length
        End If
        mSkipChange = False
    End Sub

    ''' <summary>
    ''' The value was already stored by TextChanged; leaving only reformats it, so an amount of
    ''' 1234.5 shows as "1,234.50" and a rate of 5 as "5.00".
    ''' </summary>
    Private Sub AmtPbNumTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmtPbNumTextBox.Leave
        mSkipChange = True
        Dim txtbox As pbNumTextBox = CType(sender, pbNumTextBox)
        Dim TmpDbl As Double = txtbox.DoubleValue

        If mIsRate Then          'Contains a rate
            txtbox.Text = Format(TmpDbl, mRateFormat)
        Else                     'Contains a currency amount
            txtbox.Text = Format(TmpDbl, mAmtFormat)
        End If
        mSkipChange = False
    End Sub

    Private Sub AmtPbNumTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmtPbNumTextBox.TextChanged

        If mSkipChange Then Exit Sub

        If Me.IsRate Then                  'Contains a rate
            ' A typed rate of 7.5 is stored as 0.075.
            mTax.PromptValues(mPrompt.MyIndex) = CType(AmtPbNumTextBox.DoubleValue / 100, Object)
        Else                               'Contains a currency amount
            ' A lone minus sign is skipped until a digit follows it.
            If CType(AmtPbNumTextBox, TextBox).Text = "-" Then Exit Sub
            mTax.PromptValues(mPrompt.MyIndex) = CType(AmtPbNumTextBox.DoubleValue, Object)
        End If
        mEngine.Calculate()
    End Sub

    Private Sub pbAmount_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Showing the control re-runs the text handler, which pushes the current entry back into
        ' the prompt values and recalculates.
        If CType(sender, Control).Visible Then AmtPbNumTextBox_TextChanged(AmtPbNumTextBox, System.EventArgs.Empty)
    End Sub

End Class
