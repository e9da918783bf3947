''' <summary>
''' Header row whose column widths match pbCalcDed, so the labels line up only when Accounting is
''' set the same on both.
''' </summary>
Public Class pbCalcDedDesc
    Private mAccounting As Boolean

    ' ******************** NOTE **********************
    ' the Height of the UC needs to have a value Set
    ' by the parent this is because it is modified
    ' by other controls that it is docked in
    ' ************************************************

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Accounting = False

    End Sub

    Sub New(ByVal acct As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Accounting = acct

    End Sub

    Public Property Accounting() As Boolean

        Get

            Return mAccounting

        End Get
        Set(value As Boolean)

            ' Same span rule as the rows: without accounting, the description label spans the
            ' account column.
            Dim MyCntrl As Control = DedTableLayoutPanel.GetControlFromPosition(0, 0)

            DedTableLayoutPanel.SuspendLayout()
            If value Then
                DedTableLayoutPanel.SetColumnSpan(MyCntrl, 1)
                AcctLabel.Visible() = True
            Else
                AcctLabel.Visible() = False
                DedTableLayoutPanel.SetColumnSpan(MyCntrl, 2)
            End If
            DedTableLayoutPanel.ResumeLayout()

            mAccounting = value

        End Set
    End Property

    Private Sub RateTextBox_TextChanged(sender As Object, e As EventArgs)

    End Sub

End Class
