Imports System.Windows.Forms
Imports altevia.PayBreezeII

''' <summary>
''' Starts the program's main window as the program itself does, for the tests.
''' </summary>
Friend Module ProgramStart
    ''' <summary>
    ''' The main window's constructor runs pbGlobal.Main (the licence check, which finds no licence
    ''' file and runs in demo mode, the engine, the states, the payer) and Show runs its Load. The
    ''' demo notice shows once a day, so today is recorded as shown. The program's global lists
    ''' are emptied first, as at a fresh start. The window is the program's default instance
    ''' (My.Forms.PayBreeze), as OnCreateMainForm makes it, so forms that reach the main window
    ''' through My.Forms find this one.
    ''' </summary>
    Friend Function StartMainWindow() As altevia.PayBreezeII.PayBreeze
        altevia.PayBreezeII.My.MySettings.Default.DemoMsgDate = DateString
        pbGlobal.gValidStates.Clear()
        pbGlobal.gEarnLines.Clear()
        pbGlobal.gDedLines.Clear()
        pbGlobal.gCalcDedLines.Clear()
        pbGlobal.gPreTaxPlans.Clear()
        Dim Main As altevia.PayBreezeII.PayBreeze = altevia.PayBreezeII.My.MyProject.Forms.PayBreeze
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>
    ''' Starts the main window and types a bi-weekly paycheck on its first earnings line: Hours at
    ''' 25.00.
    ''' </summary>
    Friend Function StartWithPaycheck(Optional ByVal Hours As String = "40") As altevia.PayBreezeII.PayBreeze
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Main.PeriodComboBox.SelectedIndex = Altevia.TaxEngine.pbInterfaces.pbPeriodWorked.BiWeekly
        Dim Line As pbEarnLine = pbGlobal.gEarnLines(0)
        Line.DescTextBox.Text = "Regular"
        Line.HoursPbNumTextBox.Text = Hours
        Line.RatePbNumTextBox.Text = "25.00"
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>
    ''' Runs Opener, which shows a form of type T modally, and hands that form to Answer once it is
    ''' open; Answer closes it.
    ''' </summary>
    Friend Sub WhenShown(Of T As Form)(ByVal Answer As Action(Of T), ByVal Opener As Action)
        Dim Poll As New Timer With {.Interval = 100}
        AddHandler Poll.Tick, Sub()
                                  For Each Open As Form In Application.OpenForms
                                      If TypeOf Open Is T AndAlso Open.Visible Then
                                          Poll.Stop()
                                          Answer(DirectCast(Open, T))
                                          Exit For
                                      End If
                                  Next
                              End Sub
        Poll.Start()
        Try
            Opener()
        Finally
            Poll.Stop()
            Poll.Dispose()
        End Try
    End Sub
End Module
