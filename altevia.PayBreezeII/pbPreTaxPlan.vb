Option Compare Text

Imports Altevia.TaxEngine.pbInterfaces
Imports Altevia.TaxEngine.Wrapper

Partial Public Class pbPreTaxPlan

    'Will keep copy in memory to avoid looking up in array
    Shared Plans As Type = GetType(Altevia.TaxEngine.pbInterfaces.pbPreTaxType)

    'Names of the pre-tax plan types.
    Public Shared Names() As String = System.Enum.GetNames(Plans)

    'Plan Interface
    Friend mThePlan As Altevia.TaxEngine.pbInterfaces.IPreTaxPlan

    'Tax Wrapper
    Dim mEngine As Altevia.TaxEngine.Wrapper.TaxWrapper

    'Initial Constructor
    Private Sub New()
      MyBase.New()
      InitializeComponent()
    End Sub

    'Desired Construstor
    Public Sub New(ByVal TheEngine As TaxWrapper, ByVal Desc As String, ByVal UsePerCent As Boolean, ByVal PlanType As pbPreTaxType)

      'Call Designer Generated Code 
      InitializeComponent()

      'Save Tax Engine
      mEngine = TheEngine

      'Load Names
      For Ndx As Integer = 0 To Names.Length - 1
        ' Items go in enum name order so each SelectedIndex matches the enum value; MyType relies
        ' on this.
        Me.TypeComboBox.Items.Add(Names(Ndx))
      Next

      'Set Selected Name
      TypeComboBox.SelectedIndex = PlanType
      Me.DescTextBox.Text = Desc
      If UsePerCent Then
        ' Setting the index raises HowComboBox_SelectedIndexChanged, which calls
        ' mEngine.Calculate, so mEngine must be assigned first.
        Me.HowComboBox.SelectedIndex = 1
        Me.AmtPbNumTextBox.IsRate = True
      Else
        Me.HowComboBox.SelectedIndex = 0
        Me.AmtPbNumTextBox.IsRate = False
      End If

    End Sub

    'Return if this plan is as a percent
    Public ReadOnly Property IsPerCent() As Boolean
      Get
        Return Me.HowComboBox.SelectedIndex = 1
      End Get
    End Property

    'Return plan type
    Public ReadOnly Property MyType() As pbPreTaxType
      Get
        ' Holds only while pbPreTaxType values run 0, 1, 2 in declaration order.
        Return CType(Me.TypeComboBox.SelectedIndex, pbPreTaxType)
      End Get
    End Property

    Private Sub DescTextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescTextBox.Click
      If Me.DescTextBox.Text = "<Plan Name>" Then Me.DescTextBox.Text = ""
    End Sub

    Private Sub DescTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescTextBox.Enter
      If Me.DescTextBox.Text = "<Plan Name>" Then Me.DescTextBox.Text = ""
    End Sub

    Private Sub DescTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescTextBox.Leave
      ' The description reaches an existing plan only on Leave; a plan created later takes the
      ' text at creation.
      If mThePlan IsNot Nothing Then mThePlan.Description = Me.DescTextBox.Text
    End Sub

    'Change in plan type
    Private Sub TypeComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeComboBox.SelectedIndexChanged

      'Get New Index
      Dim NewIndex As Integer = CType(sender, ComboBox).SelectedIndex
      If mThePlan IsNot Nothing Then
        ' Switching type zeroes both amounts and empties the box, so no old amount carries into
        ' the new type.
        mThePlan.Rate = 0
        mThePlan.FixedAmt = 0
        mThePlan.Type = NewIndex

        'reset amount
        mSkipChange = True
        Me.AmtPbNumTextBox.Text = ""
        mSkipChange = False

        'Recalculate
        mEngine.Calculate()

      End If

    End Sub

    Private Sub AmtPbNumTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmtPbNumTextBox.Leave
      ' Suppress TextChanged so reformatting does not write the amount back or recalculate.
      mSkipChange = True
      If Me.HowComboBox.SelectedIndex = 1 Then
        ' Rates keep two to five decimals, 15.5 shows as 15.50; amounts use Standard, 1234.5 shows
        ' as 1,234.50.
        Me.AmtPbNumTextBox.Text = Format(Me.AmtPbNumTextBox.DoubleValue, "#0.00###")
      Else
        Me.AmtPbNumTextBox.Text = Format(Me.AmtPbNumTextBox.DoubleValue, "Standard")
      End If
      mSkipChange = False
    End Sub

    Dim mSkipChange As Boolean = False
    'Change in amount of plan
    Private Sub AmtTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmtPbNumTextBox.TextChanged

      'Skipping
      If mSkipChange Then Exit Sub

      'First Time
      If AmtPbNumTextBox.Text = "." OrElse AmtPbNumTextBox.Text = "-" OrElse AmtPbNumTextBox.Text = "-." Then Exit Sub

      'If no plan make one
      If mThePlan Is Nothing Then
        ' Created lazily on the first usable amount, with both amounts zero until set below.
        mThePlan = mEngine.PreTaxPlans.AddPlan(Me.DescTextBox.Text, 0, 0, Me.MyType)
      End If

      'Set Amount or Rate depending on how dictated
      If Me.HowComboBox.SelectedIndex = 1 Then
        ' For example 15.5 becomes 0.155.
        mThePlan.Rate = Me.AmtPbNumTextBox.DoubleValue / 100  'They enter in 15.5 sort of format, not 0.15
      Else
        mThePlan.FixedAmt = Me.AmtPbNumTextBox.DoubleValue
      End If

      'Recalculate
      mEngine.Calculate()

    End Sub

    'Remove Plan
    Public Sub Remove()
      If mThePlan Is Nothing = False Then
        ' Detaches from the engine without recalculating or clearing the box.
        mEngine.PreTaxPlans.RemovePlan(mThePlan)
        mThePlan = Nothing
      End If
    End Sub

    'Reset plan but not control
    Public Sub Reset()
      If mThePlan Is Nothing = False Then
        mEngine.PreTaxPlans.RemovePlan(mThePlan)
        mThePlan = Nothing
      End If
      mSkipChange = True
      AmtPbNumTextBox.Text = ""
      mSkipChange = False

    End Sub

    Private Sub HowComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HowComboBox.SelectedIndexChanged
      'If this is not a rate then allow separators
      If HowComboBox.SelectedIndex = 1 Then
        ' Thousands separators are accepted only for dollar amounts.
        AmtPbNumTextBox.AllowSeparator = False
        AmtPbNumTextBox.IsRate = True
      Else
        AmtPbNumTextBox.AllowSeparator = True
        AmtPbNumTextBox.IsRate = False
      End If

      If mThePlan Is Nothing = False Then
        mThePlan.Rate = 0
        mThePlan.FixedAmt = 0
      End If

      mSkipChange = True
      AmtPbNumTextBox.Text = ""
      mSkipChange = False

      mEngine.Calculate()

    End Sub

  End Class
