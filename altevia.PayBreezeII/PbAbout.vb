Option Compare Text

Imports System.Drawing.Text

Public NotInheritable Class PbAbout
    ''' <summary>
    ''' Holds the bundled script font; a field, so its family stays valid while Label1 draws with it.
    ''' </summary>
    Private pfcDir As New System.Drawing.Text.PrivateFontCollection

    ''' <summary>
    ''' Option Compare Text makes this name match case-insensitive.
    ''' </summary>
    Private Function FontExists(ByVal FontName As String) As Boolean
        Using InstalledFonts As New InstalledFontCollection
            For Each Font As FontFamily In InstalledFonts.Families()
                If Font.Name = FontName Then
                    Return True
                End If
            Next
        End Using

        Return False
    End Function

    Private Sub pbWelcome_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.CenterParent

        ' Show matching information on the about box.
        EditionLabel.Text = String.Format(EditionLabel.Text, RegionIdStr, ProperRevision)
        ' {1:00} pads the minor version to two digits, so version 2.5 shows as "2.05".
        PbVersionLabel.Text = String.Format(PbVersionLabel.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        ' Update copyright year.
        _lblAltevia_0.Text = String.Format(_lblAltevia_0.Text, Now.Year)

        ' If neither the installed font nor the bundled file exists, Label1 keeps the font set in
        ' the designer.
        If Not FontExists("Brush Script MT") Then
            ' Brush Script font is not installed in this system.  If the font file is included in
            ' this application's directory then we can bring it in.
            Dim FontFile As String = My.Application.Info.DirectoryPath & "\BRUSHSCI.TTF"
            If IO.File.Exists(FontFile) Then
                pfcDir.AddFontFile(FontFile)
                ' Only one file was added, so Families(0) is that font.
                Label1.Font = New Font(pfcDir.Families(0), 41.25, FontStyle.Bold Or FontStyle.Italic)
            End If
        End If

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub

End Class
