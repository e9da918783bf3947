Imports System.Windows.Forms
Imports altevia.PayBreezeII
Imports Xunit

Public Class SettingsTests
    ''' <summary>
    ''' Saved is the program's shared default settings object, so tests that change it put the old
    ''' values back and save them.
    ''' </summary>
    Private ReadOnly Saved As altevia.PayBreezeII.My.MySettings = altevia.PayBreezeII.My.MySettings.Default

    ''' <summary>
    ''' Opens the dialog with the main window's Settings menu item; Answer closes it. Returns the
    ''' dialog that was shown.
    ''' </summary>
    Private Function OpenSettings(ByVal Main As altevia.PayBreezeII.PayBreeze, ByVal Answer As Action(Of SettingsDialog)) As SettingsDialog
        ' The dialog is captured from inside the callback, because WhenShown returns nothing
        ' itself.
        Dim Shown As SettingsDialog = Nothing
        WhenShown(Of SettingsDialog)(Sub(D)
                                         Shown = D
                                         Answer(D)
                                     End Sub, Sub() Main.SettingsToolStripMenuItem.PerformClick())
        ' If the dialog never appeared, Shown stays Nothing.
        Return Shown
    End Function

    <Fact>
    Public Sub FontSizeAndCompanyNameFollowTheirPages()
        ' The font and company name are kept before the test so the Finally block can restore
        ' them.
        Dim OldFont As System.Drawing.Font = Saved.CurFont, OldName As String = Saved.CompanyName
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Try
            OpenSettings(Main, Sub(D)
                                   D.SetScreen.FontNumericUpDown.Value = 12
                                   ' The company page is selected before its text box is used,
                                   ' because a page is created only once it is shown; SetCompany
                                   ' is Nothing until then.
                                   D.PagesTabControl.SelectedIndex = 1
                                   D.SetCompany.NameTextBox.Text = "Breeze Test Co"
                                   D.OK_Button.PerformClick()
                               End Sub)
            ' Font number 12 is the seventh real size.
            Assert.Equal(pbGlobal.gRealFntSizes(6), Main.Font.Size)
            Assert.Equal(Main.Font.Size, Saved.CurFont.Size)
            Assert.Equal("Breeze Test Co", pbGlobal.gPayer.Name)
            ' Closing the main window is what writes the settings, so CompanyName is checked only
            ' after it.
            Main.Close()
            Assert.Equal("Breeze Test Co", Saved.CompanyName)
        Finally
            Main.Close()
            ' The old values are put back and saved, so the persisted settings do not keep the
            ' test's font or name.
            Saved.CurFont = OldFont
            Saved.CompanyName = OldName
            Saved.Save()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindowSavesTheSettingsItOnlyReadForTheNextStart()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Main.Close()
        ' Reload reads the stored settings back, so the assert sees what closing the window wrote,
        ' not the value held in memory.
        Saved.Reload()
        ' The earnings line formats its rate with ElRateFormat, which nothing sets.
        Assert.Equal("#,##0.00##", Saved.ElRateFormat)
    End Sub

    <Fact>
    Public Sub PagesNeverOpenedAreNotApplied()
        ' "Not" keeps each state's own rounding; a rounding page applied saves a list instead.
        Saved.RoundedStates = "Not"
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Try
            ' Only OK is pressed, so only the page shown first, the screen page, is ever created.
            Dim D As SettingsDialog = OpenSettings(Main, Sub(S) S.OK_Button.PerformClick())
            Assert.NotNull(D.SetScreen)
            Assert.Null(D.SetCompany)
            Assert.Null(D.SetRounding)
            Assert.Null(D.SetReset)
            Assert.Null(D.SetOutput)
            ' The rounding page was never created, so its setting stays at the value set before
            ' the dialog opened.
            Assert.Equal("Not", Saved.RoundedStates)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DefaultsAndResetActOnThePageShown()
        ' Both settings are set to the opposite of their defaults, so the asserts can tell whether
        ' Defaults took effect.
        Saved.ResetOnPrint = True
        Saved.EarnDescClear = False
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Dim Name As String = pbGlobal.gPayer.Name
        Try
            OpenSettings(Main, Sub(D)
                                   D.PagesTabControl.SelectedIndex = 3
                                   ' Defaults is pressed while page 3 is shown, and it restores
                                   ' that page's settings.
                                   D.DefaultsButton.PerformClick()
                                   D.PagesTabControl.SelectedIndex = 1
                                   D.SetCompany.NameTextBox.Text = "Not kept"
                                   ' Reset, pressed on the company page, throws away the name
                                   ' typed into it before OK saves.
                                   D.ResetButton.PerformClick()
                                   D.OK_Button.PerformClick()
                               End Sub)
            ' ResetOnPrint defaults to False, EarnDescClear to True.
            Assert.False(Saved.ResetOnPrint)
            Assert.True(Saved.EarnDescClear)
            ' The payer's name is unchanged, so the discarded text never reached it.
            Assert.Equal(Name, pbGlobal.gPayer.Name)
        Finally
            Main.Close()
        End Try
    End Sub
End Class
