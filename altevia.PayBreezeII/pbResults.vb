Option Compare Text

Public Class pbResults

    Protected mToolTip As ToolTip
    Protected mBinding As Binding
    Protected mProp As String


#Region " Constructors "

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

    End Sub

    Public Sub New(ByVal BS As BindingSource, ByVal Prop As String, ByVal TwoWay As Boolean)
        MyBase.New()

        Me.InitializeComponent()

        Bindit(BS, Prop, TwoWay)
        mProp = Prop

    End Sub


    Public Overridable Sub Bindit(ByVal BS As BindingSource, ByVal Prop As String, ByVal TwoWay As Boolean)

        ' Only TwoWay lets the user type into the box.
        ValueTextBox.ReadOnly = Not TwoWay

        ' Null source values show as 0.00; others format as currency, e.g. 1234.5 becomes
        ' $1,234.50 under an en-US culture.
        mBinding = New Binding("Text", _
                                BS, _
                                Prop, True, _
                                DataSourceUpdateMode.Never, "0.00", "C")
        ' Mono's binding neither applies the format string (nor parses currency text back) nor
        ' re-reads a nested property such as Earnings.TotalEarnings when the source resets: amounts
        ' show as plain two-decimal numbers and every reset re-reads the value, unless the box's
        ' update mode is Never (pbRWResults while typed into). Nor does Mono re-read when that mode
        ' goes back to OnPropertyChanged, so the box re-reads once it is left.
        AddHandler mBinding.Format, Sub(sender As Object, e As ConvertEventArgs) If TypeOf e.Value Is Double Then e.Value = Format(e.Value, "0.00")
        AddHandler BS.ListChanged, Sub() If mBinding.ControlUpdateMode <> ControlUpdateMode.Never Then mBinding.ReadValue()
        AddHandler ValueTextBox.Leave, Sub() mBinding.ReadValue()
        ValueTextBox.DataBindings.Add(mBinding)
        mProp = Prop

    End Sub

#End Region

#Region " ChangeFont processor "

    ''' <summary>
    ''' Recurses so nested controls get the font too.
    ''' </summary>
    Friend Sub ChangeFont(ByVal cont As Control.ControlCollection, ByVal fnt As System.Drawing.Font)
        For Each thisControl As Control In cont
            thisControl.Font = fnt
            If thisControl.HasChildren Then
                ChangeFont(thisControl.Controls, fnt)
            End If
        Next
    End Sub

#End Region

    Public Property ResultName As String
        Get
            Return Me.NameLabel.Text
        End Get
        Set(ByVal value As String)
            NameLabel.Text = value
        End Set
    End Property

    Public Property ResultValue As Double
        Get
            Return ValueTextBox.DoubleValue
        End Get
        Set(ByVal value As Double)
            ValueTextBox.Text = Format(value, "C")
        End Set
    End Property

    ''' <summary>
    ''' Fills the box with the binding out of the way, then rebinds. Needs Bindit to have run first,
    ''' since mBinding is Nothing otherwise.
    ''' </summary>
    Public Sub BackDoor(ByVal Amt As Double)

        ValueTextBox.DataBindings.Remove(mBinding)
        ValueTextBox.Text = Format(Amt, "C")
        ValueTextBox.DataBindings.Add(mBinding)

    End Sub

    Public Overridable Sub Reset()

    End Sub

    Public ReadOnly Property GetToolTip() As ToolTip
        Get
            Return BaseToolTip
        End Get
    End Property

#Region " BaseToolTip Handlers "

    Private Sub BaseToolTipPopup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles BaseToolTip.Popup
        OnBaseToolTipPopup(sender, e)
    End Sub

    Protected Overridable Sub OnBaseToolTipPopup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs)
        ' Every popup is cancelled, so tooltips never show unless a subclass overrides this.
        e.Cancel = True
    End Sub

#End Region

End Class
