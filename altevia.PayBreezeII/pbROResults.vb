''' <summary>
''' A read-only pbResults whose value text box can't be edited, with each constructor setting
''' ReadOnly after InitializeComponent. The font overload also applies the font to every child
''' control through ChangeFont. A click on the box raises Clicked with this control, and
''' JumpToControl only stores a control for the handlers of that event to use.
''' </summary>
Public Class pbROResults
    Inherits pbResults

    Public Event Clicked(ByVal sender As pbROResults)
    Private mJumpCtl As Control

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        ValueTextBox.ReadOnly = True
    End Sub

    Public Sub New(ByVal BS As BindingSource, ByVal Prop As String)
        MyBase.New(BS, Prop, False)

        InitializeComponent()

        ValueTextBox.ReadOnly = True

    End Sub

    Public Sub New(ByVal BS As BindingSource, ByVal Prop As String, ByVal fnt As Font)
        MyBase.New(BS, Prop, False)

        InitializeComponent()

        ValueTextBox.ReadOnly = True

        Me.Font = fnt
        ChangeFont(Me.Controls, fnt)

    End Sub

    Public Property JumpToControl() As Control
        Get
            Return mJumpCtl
        End Get
        Set(ByVal Value As Control)
            mJumpCtl = Value
        End Set
    End Property

    Private Sub JumpToIt(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValueTextBox.Click
        RaiseEvent Clicked(Me)
    End Sub

    ''' <summary>
    ''' Binds like the base but always passes False as the third argument, as both binding
    ''' constructors do.
    ''' </summary>
    Public Overloads Sub Bindit(ByVal BS As BindingSource, ByVal Prop As String)
        MyBase.Bindit(BS, Prop, False)
    End Sub


End Class
