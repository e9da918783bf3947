' Shows the per-state employee tax results on a tab page: the constructor keeps the hosting tab
' page and its parent tab control, and ConfigureStateResults rebuilds the results for one state.
' That method first hides the panels shown for the previous state, selects the new state in the
' shared gEngine, and then binds each of the engine's employee taxes to a results panel by tax
' type. Only the panels bound in the current call are shown at the end.
Imports altevia.PayBreezeII.pbGlobal
Imports Altevia.TaxEngine.pbInterfaces

Public Class pbStatePage

    Private Structure Tuple
        Dim Id As Integer
        Dim Name As String
    End Structure

    Private MyTabCtrl As TabControl

    Private MyTabPage As TabPage

    Private mStateResultsInUse As New List(Of pbRWResults)
    Private mStateAEICControl As pbUIUserControl

    Public Sub New(ByVal TabPage As TabPage)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.MyTabPage = TabPage
        ' CType throws if the tab page's parent is a control other than a TabControl.
        Me.MyTabCtrl = CType(Me.MyTabPage.Parent, TabControl)

    End Sub

    Private Sub ConfigureStateResults(ByVal StInfo As ITaxObjInfo)

        ' Unlocks and hides every panel from the previous call, then empties the list so panels
        ' for taxes the new state lacks stay hidden.
        For Each rwr As pbRWResults In mStateResultsInUse
            rwr.Locked = False
            rwr.Visible = False
        Next

        mStateResultsInUse.Clear()

        ' Removes any no-withholding notice added by an earlier call.
        StateFlowLayoutPanel.Controls.Remove(PayBreeze.NoStateWHLabel)

        mStateAEICControl = Nothing

        '-- Necessary to do this before UseWholeDollarRounding is set. Monkey business 
        'or we have to keep a cache of the state object rather than just a 
        'reference of the always changing engine default object. 
        gEngine.SelectState(StInfo.Abr)

        Dim LocalTax_Cnt As Integer = 0
        ' Rounding is taken from the gValidStates entry for this state only when the engine has a
        ' state tax object after SelectState.
        If Not gEngine.StateTaxObj Is Nothing Then
            gEngine.StUseWholeDollarRounding = gValidStates(StInfo.Abr).RoundingApplies
        End If

        With gEngine.StateTaxObj
            ' The notice is hidden only when the first employee tax is withholding; a state with
            ' no employee taxes (Count = 0) gets the notice added at the panel's full width.
            If .EmployeeTaxes.Count > 0 AndAlso
            .EmployeeTaxes(0).TaxDescription.TaxType = pbTaxType.Withholding Then
                PayBreeze.NoStateWHLabel.Visible = False
            Else
                StateFlowLayoutPanel.Controls.Add(PayBreeze.NoStateWHLabel)
                PayBreeze.NoStateWHLabel.Width = StateFlowLayoutPanel.Width
                PayBreeze.NoStateWHLabel.Visible = True
            End If

            For i As Integer = 0 To .EmployeeTaxes.Count - 1
                Dim tx As ITax = .EmployeeTaxes.Item(i)
                With tx

                    Select Case .TaxDescription.TaxType
                        Case pbTaxType.Withholding
                            Me.WHPbRWResults.ResultName = StInfo.Abr & " Withholding"
                            mStateResultsInUse.Add(WHPbRWResults)
                            Me.WHPbRWResults.LowLevelTax = tx
                        ' The AEIC panel is bound but never added to the in-use list, so neither
                        ' loop changes its visibility.
                        Case pbTaxType.AEIC
                            Me.AeicPbRWResults.ResultName = StInfo.Abr & " AEIC"
                            Me.AeicPbRWResults.LowLevelTax = tx
                        Case pbTaxType.Local, pbTaxType.Jurisdictional
                            ' Local and jurisdictional taxes share one counter in list order, e.g.
                            ' taxes Withholding, Local, Jurisdictional fill LocalTax1 then
                            ' LocalTax2.
                            LocalTax_Cnt += 1
                            Select Case LocalTax_Cnt
                                Case 1
                                    LocalTax1PbRWResults.ResultName = tx.TaxDescription.ShortName
                                    mStateResultsInUse.Add(LocalTax1PbRWResults)
                                    Me.LocalTax1PbRWResults.LowLevelTax = tx
                                Case 2
                                    LocalTax2PbRWResults.ResultName = tx.TaxDescription.ShortName
                                    mStateResultsInUse.Add(LocalTax2PbRWResults)
                                    Me.LocalTax2PbRWResults.LowLevelTax = tx
                                Case 3
                                    LocalTax3PbRWResults.ResultName = tx.TaxDescription.ShortName
                                    mStateResultsInUse.Add(LocalTax3PbRWResults)
                                    Me.LocalTax3PbRWResults.LowLevelTax = tx
                                Case 4
                                    LocalTax4PbRWResults.ResultName = tx.TaxDescription.ShortName
                                    mStateResultsInUse.Add(LocalTax4PbRWResults)
                                    Me.LocalTax4PbRWResults.LowLevelTax = tx
                                Case Else
                                    ' A fifth local tax throws before the showing loop, so the
                                    ' panels bound so far in this call stay hidden.
                                    Throw New ArgumentException("No Provision for local tax 5")
                            End Select
                    End Select
                End With
            Next

            For Each rwr As pbRWResults In mStateResultsInUse
                rwr.Visible = True
            Next

        End With

    End Sub


End Class
