Option Compare Text

''' <summary>
''' The Settings menu's dialog: one tab per area. A page is made the first time its tab is shown,
''' so the property of a page the user never opened stays Nothing and the main window applies
''' only the pages returned. Defaults and Reset act on the page shown.
''' </summary>
Public Class SettingsDialog
    Inherits Form

    Friend WithEvents PagesTabControl As New TabControl With {.Dock = DockStyle.Fill}
    Friend WithEvents OK_Button As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
    Friend WithEvents Cancel_Button As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
    Friend WithEvents DefaultsButton As New Button With {.Text = "Defaults"}
    Friend WithEvents ResetButton As New Button With {.Text = "Reset"}

    Private mSetScreen As pbSetScreen
    Private mSetCompany As pbSetCompany
    Private mSetRounding As pbSetRounding
    Private mSetReset As pbSetReset
    Private mSetOutput As pbSetOutput

    Public Sub New()
        Text = "Settings"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(460, 340)
        ' The tab order follows the pages' properties and the order the main window applies them.
        For Each Title As String In New String() {"Screen", "Company", "Rounding", "Reset", "Output"}
            PagesTabControl.TabPages.Add(Title)
        Next
        Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True, .FlowDirection = FlowDirection.RightToLeft}
        Buttons.Controls.AddRange(New Control() {Cancel_Button, OK_Button, ResetButton, DefaultsButton})
        ' The Fill control is added first, so the bottom row is laid out before it.
        Controls.Add(PagesTabControl)
        Controls.Add(Buttons)
        AcceptButton = OK_Button
        CancelButton = Cancel_Button
        ShowPage(0)
    End Sub

    Public ReadOnly Property SetScreen() As pbSetScreen
        Get
            Return mSetScreen
        End Get
    End Property
    Public ReadOnly Property SetCompany() As pbSetCompany
        Get
            Return mSetCompany
        End Get
    End Property
    Public ReadOnly Property SetRounding() As pbSetRounding
        Get
            Return mSetRounding
        End Get
    End Property
    Public ReadOnly Property SetReset() As pbSetReset
        Get
            Return mSetReset
        End Get
    End Property
    Public ReadOnly Property SetOutput() As pbSetOutput
        Get
            Return mSetOutput
        End Get
    End Property

    Private Sub PagesTabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PagesTabControl.SelectedIndexChanged
        ShowPage(PagesTabControl.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Makes the page of tab Index the first time that tab is shown; it then shows the current
    ''' settings.
    ''' </summary>
    Private Sub ShowPage(ByVal Index As Integer)
        If Index < 0 OrElse PagesTabControl.TabPages(Index).Controls.Count > 0 Then Return
        Dim Page As UserControl = Nothing
        Select Case Index
            Case 0 : mSetScreen = New pbSetScreen : Page = mSetScreen
            Case 1 : mSetCompany = New pbSetCompany : Page = mSetCompany
            Case 2 : mSetRounding = New pbSetRounding : Page = mSetRounding
            Case 3 : mSetReset = New pbSetReset : Page = mSetReset
            Case 4 : mSetOutput = New pbSetOutput : Page = mSetOutput
        End Select
        Page.Dock = DockStyle.Fill
        PagesTabControl.TabPages(Index).Controls.Add(Page)
    End Sub

    Private Function ShownPage() As ISettings
        Return DirectCast(PagesTabControl.SelectedTab.Controls(0), ISettings)
    End Function

    Private Sub DefaultsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DefaultsButton.Click
        ShownPage.Defaults()
    End Sub

    Private Sub ResetButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        ShownPage.Reset()
    End Sub

    ''' <summary>
    ''' The DefaultSettingValue of the named setting, as written in the settings.
    ''' </summary>
    Friend Shared Function DefaultOf(ByVal Name As String) As String
        Return CStr(My.MySettings.Default.Properties(Name).DefaultValue)
    End Function

    ''' <summary>
    ''' A page's layout: a table of rows as tall as its rows, the caption in the first column.
    ''' </summary>
    Friend Shared Function PageTable(ByVal Page As UserControl) As TableLayoutPanel
        Dim Table As New TableLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .ColumnCount = 2}
        Table.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Page.Controls.Add(Table)
        Return Table
    End Function

    ''' <summary>
    ''' Adds one row; a control without a caption spans both columns, and text boxes take the
    ''' row's width.
    ''' </summary>
    Friend Shared Sub AddRow(ByVal Table As TableLayoutPanel, ByVal Caption As String, ByVal Ctrl As Control)
        If Caption <> "" Then Table.Controls.Add(New Label With {.Text = Caption, .AutoSize = True, .Anchor = AnchorStyles.Left})
        If TypeOf Ctrl Is TextBoxBase Then Ctrl.Anchor = AnchorStyles.Left Or AnchorStyles.Right
        Table.Controls.Add(Ctrl)
        If Caption = "" Then Table.SetColumnSpan(Ctrl, 2)
    End Sub
End Class
