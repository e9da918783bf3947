''' <summary>
''' A deduction-row control whose Accounting setting shows or hides two account labels and resizes
''' the first cell of two table layout panels to match, and which exposes its split-row panel to
''' callers.
''' </summary>
Public Class pbDedRowDesc
#Region " Public Constructors "
    ''' <summary>
    ''' Accounting must be set after InitializeComponent, because its setter uses the panels and
    ''' labels created there.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Accounting = False

    End Sub

#End Region

#Region " Public Properties "
    Dim mAccounting As Boolean
    Public Property Accounting() As Boolean
        Get
            Return mAccounting
        End Get
        Set(ByVal value As Boolean)
            ' The control at cell (0,0) of each panel is set to span one column when the account
            ' labels show and two when they are hidden.
            Dim AccountControl As Control = DedTableLayoutPanel1.GetControlFromPosition(0, 0)
            Dim AccountControl2 As Control = DedTableLayoutPanel2.GetControlFromPosition(0, 0)
            If True = value Then
                ' make an account label
                DedTableLayoutPanel1.SetColumnSpan(AccountControl, 1)
                AccountLabel.Visible = True
                DedTableLayoutPanel2.SetColumnSpan(AccountControl2, 1)
                AccountLabel2.Visible = True
            Else
                ' remove the account label
                AccountLabel.Visible = False
                DedTableLayoutPanel1.SetColumnSpan(AccountControl, 2)
                AccountLabel2.Visible = False
                DedTableLayoutPanel2.SetColumnSpan(AccountControl2, 2)
            End If
            mAccounting = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the panel itself, so callers can change its layout directly.
    ''' </summary>
    Public ReadOnly Property TableLayout() As TableLayoutPanel
        Get
            Return SplitRowTableLayoutPanel
        End Get
    End Property
#End Region

End Class
