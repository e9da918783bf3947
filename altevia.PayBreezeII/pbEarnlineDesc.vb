Public Class pbEarnlineDesc
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Accounting = False
    End Sub

#Region "Properties"
    Dim mAccounting As Boolean
    Public Property Accounting() As Boolean
        Get
            Accounting = mAccounting
        End Get
        Set(ByVal Value As Boolean)
            Dim ctrlEarnLabel As Control = Me.EarnDescTableLayoutPanel.GetControlFromPosition(0, 0)
            Me.EarnDescTableLayoutPanel.SuspendLayout()
            If Value Then
                EarnDescTableLayoutPanel.SetColumnSpan(ctrlEarnLabel, 1)
                AccountDescLabel.Visible = True
            Else
                AccountDescLabel.Visible = False
                ' Spanning two columns gives the description the hidden account column's space.
                EarnDescTableLayoutPanel.SetColumnSpan(ctrlEarnLabel, 2)
            End If
            EarnDescTableLayoutPanel.ResumeLayout()
            mAccounting = Value
        End Set
    End Property

#End Region

    Private Sub OptionsDescLabel_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsDescLabel.FontChanged
        ' Keeps the Options link underlined when a new font arrives, such as one inherited from
        ' the parent; a font that already carries the underline is left, so the change does not
        ' repeat.
        If Not OptionsDescLabel.Font.Underline Then OptionsDescLabel.Font = New Drawing.Font(OptionsDescLabel.Font, System.Drawing.FontStyle.Underline)
    End Sub
End Class
