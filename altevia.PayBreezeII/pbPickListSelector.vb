' Shows one tax prompt as a combo box of choices and writes the chosen value back into the tax's
' prompt values. For PickList and eeStatus prompts the items are code/description pairs; otherwise
' they are the tax's definitions, listed by name. The control widens itself to fit its longest
' entry. Each selection updates the controls that depend on it and then recalculates the engine.
' Option Compare Text makes the code and name matches case-insensitive.
Option Compare Text
Public Class pbPickListSelector : Inherits altevia.PayBreezeII.pbUIUserControl
    ''' <summary>
    ''' OnNeedArrowKeys is raised when the combo box gets focus, and OnDontNeedArrowKeys when it
    ''' loses focus.
    ''' </summary>
    Public Event OnNeedArrowKeys()
    Public Event OnDontNeedArrowKeys()

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Sub New(ByVal Eng As Altevia.TaxEngine.Wrapper.TaxWrapper, ByVal Prompt As Altevia.TaxEngine.pbInterfaces.IPrompt, ByVal Tax As Altevia.TaxEngine.pbInterfaces.ITax, ByVal fnt As System.Drawing.Font)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The font is applied before any measuring, so all widths reflect the given font.
        mEngine = Eng
        mPrompt = Prompt
        mTax = Tax
        StatusLabel.Text = Prompt.Desc
        Font = fnt
        ChangeFont(Controls, fnt)
        Using mg As System.Drawing.Graphics = StatusLabel.CreateGraphics
            ' MaxWidth starts at the width of the prompt description, and LoadCombo may then widen
            ' it.
            MaxWidth = mg.MeasureString(Prompt.Desc, StatusLabel.Font).ToSize.Width
        End Using
        LoadCombo()
    End Sub

    Private Sub LoadCombo()
        Dim GetLongest As Integer = 0
        Dim g As System.Drawing.Graphics = StatusComboBox.CreateGraphics
        ' The default value is compared with each item's Code or Name. If nothing matches, no item
        ' is selected.
        Dim CurrentValue As String = mPrompt.DeftValue.ToString
        If Prompt.Type = Altevia.TaxEngine.pbInterfaces.pbPromptType.PickList _
        Or Prompt.Type = Altevia.TaxEngine.pbInterfaces.pbPromptType.eeStatus Then
            StatusComboBox.DisplayMember = "Desc"
            StatusComboBox.ValueMember = "Code"
            For Each p As Altevia.TaxEngine.pbInterfaces.ICodeDescPair In mPrompt.PickList
                StatusComboBox.Items.Add(p)
                If p.Code = CurrentValue Then StatusComboBox.SelectedItem = p
                Dim SZ As System.Drawing.SizeF = g.MeasureString(p.Desc, StatusComboBox.Font)
                ' A 25-pixel margin is added to each measured entry, so an entry 80 pixels wide
                ' asks for 105. That widens a MaxWidth of 90 to 105.
                GetLongest = SZ.ToSize().Width + 25
                If GetLongest > MaxWidth Then
                    MaxWidth = GetLongest
                End If
            Next
        Else
            StatusComboBox.DisplayMember = "Name"
            StatusComboBox.ValueMember = "Name"
            For Each t As Altevia.TaxEngine.pbInterfaces.ITaxDefinition In mTax.TaxDescription.TaxDefinitions
                StatusComboBox.Items.Add(t)
                If t.Name = CurrentValue Then StatusComboBox.SelectedItem = t
                Dim SZ As System.Drawing.SizeF = g.MeasureString(t.Name, StatusComboBox.Font)
                GetLongest = SZ.ToSize().Width + 25
                If GetLongest > MaxWidth Then
                    MaxWidth = GetLongest
                End If
            Next
        End If
        g.Dispose()
        Width = MaxWidth
    End Sub

    Private Sub StatusComboBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusComboBox.Enter
        RaiseEvent OnNeedArrowKeys()
    End Sub

    Private Sub StatusComboBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusComboBox.Leave
        RaiseEvent OnDontNeedArrowKeys()
    End Sub

    Private Sub StatusComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusComboBox.SelectedIndexChanged
        If Prompt.Type = altevia.TaxEngine.pbInterfaces.pbPromptType.TaxDefinition Then
            ' The Name or Code is stored in the prompt's own slot, MyIndex.
            mTax.PromptValues(mPrompt.MyIndex) = CType(StatusComboBox.SelectedItem, Altevia.TaxEngine.pbInterfaces.ITaxDefinition).Name
        Else
            mTax.PromptValues(mPrompt.MyIndex) = CType(StatusComboBox.SelectedItem, Altevia.TaxEngine.pbInterfaces.ICodeDescPair).Code
        End If
        If SpecialCallBack IsNot Nothing Then
            MyCallBack.Invoke(Me, StatusComboBox.SelectedItem)
        End If
        ' Loading stays set while the dependents update their visibility. It is then put back to
        ' its prior value rather than False, and Calculate runs once afterwards.
        Dim PriorLoadingState As Boolean = mEngine.Loading
        mEngine.Loading = True
        For Each c As pbUIUserControl In DependsOnMe
            c.SetVisibility()
        Next
        mEngine.Loading = PriorLoadingState
        mEngine.Calculate()
    End Sub

    Private Sub pbPickListSelector_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Showing the control with an item selected reruns the selection handler, so the value is
        ' written again and the dependents are refreshed.
        If CType(sender, System.Windows.Forms.Control).Visible AndAlso StatusComboBox.SelectedItem IsNot Nothing Then
            StatusComboBox_SelectedIndexChanged(StatusComboBox, EventArgs.Empty)
        End If
    End Sub


End Class
