' Provides a base form that moves focus on Enter or arrow keys, highlights editable fields while
' they have focus, and remembers its screen position between sessions. Key conversion runs from
' the form's KeyDown through the overridable OnBaseWinKeyDown and depends on the CvtEnter and
' CvtArrows flags. Focus highlighting needs AddEventHandlers to be called on a container so that
' ProcessEnter and ProcessLeave receive the Enter and Leave events. Position is read from the
' settings on Load and written back on FormClosing, stored separately for each form name.
Option Compare Text
Imports System.Windows.Forms

Public Class BaseWin
    Private _settings As My.MySettings

    ''' <summary>
    ''' The settings object is created on first use and then reused for the life of this form.
    ''' </summary>
    Protected ReadOnly Property Settings() As Configuration.ApplicationSettingsBase
        Get
            If (_settings Is Nothing) Then
                _settings = New My.MySettings
            End If
            Return _settings
        End Get
    End Property

    Private _LastCvtEnter As Boolean = False
    Private _CvtEnter As Boolean = False
    ''' <summary>
    ''' The setter keeps the old value, so ResetCvtEnter can return to it; because the reset goes
    ''' through this setter, a second reset brings back the value that was set before the first
    ''' reset.
    ''' </summary>
    Protected Property CvtEnter() As Boolean
        Get
            Return _CvtEnter
        End Get
        Set(ByVal value As Boolean)
            _LastCvtEnter = _CvtEnter
            _CvtEnter = value
        End Set
    End Property
    Protected Sub ResetCvtEnter()
        CvtEnter = _LastCvtEnter
    End Sub

    Private _CvtArrows As Boolean
    Private _LastCvtArrows As Boolean
    Protected Property CvtArrows() As Boolean
        Get
            Return _CvtArrows
        End Get
        Set(ByVal value As Boolean)
            _LastCvtArrows = _CvtArrows
            _CvtArrows = value
        End Set
    End Property
    ''' <summary>
    ''' This writes the field directly and leaves _LastCvtArrows alone, so repeated resets keep
    ''' returning the same earlier value.
    ''' </summary>
    Protected Sub ResetCvtArrows()
        _CvtArrows = _LastCvtArrows
    End Sub

    Private Sub BaseWin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        OnBaseWinKeyDown(sender, e)
    End Sub
    ''' <summary>
    ''' Enter becomes Tab and Shift+Enter becomes Shift+Tab, while Down becomes Tab and Up becomes
    ''' Shift+Tab. Suppressing the key press keeps the original key from reaching the focused
    ''' control.
    ''' </summary>
    Protected Overridable Sub OnBaseWinKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If CvtEnter Then
            If e.KeyCode = Keys.Enter Then
                If e.Shift Then
                    SendKeys.Send("+{TAB}")
                Else
                    SendKeys.Send("{TAB}")
                End If
                e.SuppressKeyPress = True
                Exit Sub
            End If
        End If
        If CvtArrows Then
            If e.KeyCode = Keys.Down Then
                SendKeys.Send("{TAB}")
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.Up Then
                SendKeys.Send("+{TAB}")
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    Private Sub BaseWin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Static isInitialized As Boolean = False
        ApplySettings()
    End Sub

    Private Sub BaseWin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SaveSettings()
    End Sub

    Protected Sub AddEventHandlers(ByVal ctrlContainer As Control)
        Dim ctrlItem As Control
        For Each ctrlItem In ctrlContainer.Controls
            ' AndAlso binds tighter than OrElse, so this matches editable TextBoxes and every
            ' ComboBox, including those inside nested containers.
            If TypeOf ctrlItem Is TextBox AndAlso _
                Not CType(ctrlItem, TextBox).ReadOnly OrElse _
                TypeOf ctrlItem Is ComboBox Then
                AddHandler ctrlItem.Enter, AddressOf ProcessEnter
                AddHandler ctrlItem.Leave, AddressOf ProcessLeave
            End If

            'Note: Recursive call to process controls in containers like 
            '      groupbox, panel, etc.
            If ctrlItem.HasChildren Then
                AddEventHandlers(ctrlItem)
            End If
        Next
    End Sub

    ''' <summary>
    ''' This walks the same controls with the same test as AddEventHandlers, so every handler that
    ''' was added is removed.
    ''' </summary>
    Protected Sub RemoveEventHandlers(ByVal ctrlContainer As Control)
        Dim ctrlItem As Control
        For Each ctrlItem In ctrlContainer.Controls
            If TypeOf ctrlItem Is TextBox AndAlso _
                Not CType(ctrlItem, TextBox).ReadOnly OrElse _
                TypeOf ctrlItem Is ComboBox Then
                RemoveHandler ctrlItem.Enter, AddressOf ProcessEnter
                RemoveHandler ctrlItem.Leave, AddressOf ProcessLeave
            End If

            'Note: Recursive call to process controls in containers like 
            '      groupbox, panel, etc.
            If ctrlItem.HasChildren Then
                RemoveEventHandlers(ctrlItem)
            End If
        Next
    End Sub

    Private Sub ApplySettings()
        ' Keying the settings by form name gives each form its own stored location.
        Settings.SettingsKey = Me.Name
        With CType(Settings, My.MySettings)
            ' An empty point means no location has been saved yet, so the form is centred on its
            ' parent instead.
            If .CurLocation <> Point.Empty Then
                Me.Location = .CurLocation
            Else
                Me.StartPosition = FormStartPosition.CenterParent
            End If
            ' A saved X at or past the screen's right edge would leave the form out of view, so it
            ' is moved to the top-left corner.
            If My.Computer.Screen.Bounds.Right <= Me.Location.X Then 'Off right side of screen
                Me.Location = New Point(0, 0)
            End If
        End With
    End Sub

    Protected Overridable Sub ProcessEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrlItem As Control = CType(sender, Control)
        If Not ctrlItem.Enabled Then
            Exit Sub
        End If
        ' Only a white background is replaced, so controls with custom colours are left alone;
        ' ProcessLeave restores white only from Aqua.
        If ctrlItem.BackColor.ToArgb = Color.White.ToArgb() Then
            ctrlItem.BackColor = Color.Aqua
        End If
        If TypeOf sender Is TextBox Then
            ' All text is selected only when nothing is already selected, so an existing selection
            ' is kept.
            If CType(sender, TextBox).SelectedText = "" Then
                CType(sender, TextBox).SelectAll()
            End If
        End If
    End Sub

    Protected Overridable Sub ProcessLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrlItem As Control = CType(sender, Control)
        If ctrlItem.BackColor.ToArgb = Color.Aqua.ToArgb Then
            ctrlItem.BackColor = Color.White
        End If
    End Sub

    Private Sub SaveSettings()
        Settings.SettingsKey = Me.Name
        With CType(Settings, My.MySettings)
            ' When the form is maximized or minimized, RestoreBounds holds its normal size and
            ' position, so those values are saved instead of the current ones.
            If Me.WindowState = FormWindowState.Normal Then
                .CurSize = Me.Size
                .CurLocation = Me.Location
            Else
                .CurSize = Me.RestoreBounds.Size
                .CurLocation = Me.RestoreBounds.Location
            End If
        End With
        Settings.Save()
    End Sub

End Class
