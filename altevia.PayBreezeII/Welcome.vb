Option Compare Text

Public NotInheritable Class Welcome
    Public UsingInstalledFont As Boolean = True
    Dim pfc As New System.Drawing.Text.PrivateFontCollection

    Private WithEvents t As Timer
    Private Function FontExists(ByVal FontName As String) As Boolean
        Using fc As New Drawing.Text.InstalledFontCollection
            Dim fn As FontFamily
            For Each fn In fc.Families
                ' Option Compare Text makes this name match case-insensitive.
                If fn.Name = FontName Then
                    Return True
                End If
            Next
        End Using

        Return False
    End Function
    Private Sub pbWelcome_Load(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                           Handles MyBase.Load
        t = New Timer
        t.Interval = 4000
        t.Start()

        TopMost = True
        StartPosition = FormStartPosition.CenterParent

        EditionLabel.Text = String.Format(EditionLabel.Text, _
                                          pbGlobal.RegionIdStr, _
                                          pbGlobal.TaxCatalogRevision)
        PbVersionLabel.Text = String.Format(PbVersionLabel.Text, _
            My.Application.Info.Version.Major, _
            My.Application.Info.Version.Minor)

        ' Click handlers are wired recursively so clicks on nested controls also dismiss the form;
        ' the form's own surface is not hooked.
        AddH(Me)
        _lblAltevia_0.Text = String.Format(_lblAltevia_0.Text, Now.Year)

        If Not FontExists("Brush Script MT") Then
            UsingInstalledFont = False
            Dim br As String = My.Application.Info.DirectoryPath & _
            "\BRUSHSCI.TTF"
            ' The collection is empty before this call, so Families(0) is the family just added.
            pfc.AddFontFile(br)
            Label1.Font = New Font(pfc.Families(0), _
                                   41.25!, _
                                   FontStyle.Bold Or FontStyle.Italic)
        End If
    End Sub

    Private Sub AddH(ByVal cont As Control)
        Dim c As Control
        For Each c In cont.Controls
            AddHandler c.Click, AddressOf LabelClick
            If c.HasChildren Then
                AddH(c)
            End If
        Next
    End Sub
    Private Sub UnloadSplash() Handles t.Tick
        t.Stop()
        Me.Close()
    End Sub

    Private Sub LabelClick(ByVal sender As System.Object, _
                           ByVal e As System.EventArgs)
        t.Stop()
        Me.Close()
    End Sub
End Class
