Imports System.IO

Namespace pbSupport
    ''' <summary>
    ''' Looks for the licence file beside the program. Its format is the maker's and is not known
    ''' here, so a file that is present cannot be read and is reported as not valid; without one
    ''' the program runs in demo mode.
    ''' </summary>
    Friend Class LicCheck
        Public Const LicFileName As String = "PayBreezeII.lic"

        Public Sub New(ByVal Pwd As String)
            FileNotFound = Not File.Exists(Path.Combine(My.Application.Info.DirectoryPath, LicFileName))
            LicNotValid = Not FileNotFound
        End Sub

        Public ReadOnly Property LicNotValid() As Boolean
        Public ReadOnly Property FileNotFound() As Boolean
        Public ReadOnly Property Region() As Integer
        Public ReadOnly Property LicYear() As Integer
    End Class
End Namespace
