Partial Public Class PayBreeze
    Inherits BaseWin

    ''' <summary>
    ''' Returns the VB file number of the opened import file, or 0 when the user cancels or the open
    ''' fails, so callers must test for 0 before reading.
    ''' </summary>
    Private Function GetImportFile() As Integer
        Dim OpenMode As OpenMode

        OpenMode = OpenMode.Input
        GetImportFile = 0
        Dim line As String = ""
        ' Default to the folder above the user's application data folder.
        InFileDialog.InitialDirectory = IO.Path.GetDirectoryName(Application.UserAppDataPath)
        ' The dialog will not return a path that does not exist, but the open can still fail, for
        ' example on a locked file, hence the Try below.
        InFileDialog.CheckFileExists = True
        InFileDialog.AddExtension = True
        InFileDialog.DefaultExt = "txt"
        InFileDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        If InFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            GetImportFile = 0
            Exit Function
        End If

        ' FreeFile never returns 0, so 0 is free to signal that no file was opened.
        GetImportFile = FreeFile()
        Try
            FileOpen(GetImportFile, InFileDialog.FileName, OpenMode, OpenAccess.Read)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "File Open Error")
            GetImportFile = 0
            Exit Function
        End Try

        ' An empty file is left for LoadData, which says so.
        If Not EOF(GetImportFile) Then line = LineInput(GetImportFile)


    End Function

    Private Sub DeleteEarningTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEarningTypesToolStripMenuItem.Click
    End Sub

End Class


' This class holds Payee information
Public Class PayeeType
    Public Name As String ' Name of payee as it would appear on checks.
    Public Id As String ' Alphabetic ID.
    Public SSN As String ' Social Security Number.
    Public Rmks As String ' Private remarks not for public consumption.
    Public CkPrefix As String ' Checks are numbered by putting this value in front of CkNum.
    Public CkNum As Int32 ' This is the check number to be assigned to the next check to be printed.
    Public CkSuffix As String ' Suffix of the string.
    Public Addr As String ' Pay to this address.
    Public City As String
    Public State As String
    Public Zip As String
    ' The check number to be assigned to the next check to be printed is usually Prefix+Number.  Occasionally there will be a need
    ' for a different suffix so it can be different every check.
    ReadOnly Property CheckNumber() As String
        Get
            ' With no number the prefix and suffix are joined by a space. For example, "A", 1024,
            ' "X" gives "A1024X", while "A", 0, "X" gives "A X".
            If CkNum = 0 Then
                Return (CkPrefix & " " & CkSuffix)
            Else
                Return (CkPrefix & CkNum.ToString & CkSuffix)
            End If
        End Get
    End Property

    Public Catchup401Elegible As Boolean
    Public Contribution401kYTDAmt As Double
    Public ContributionCatchup401kYTDAmt As Double

    Public Memo As String = ""      ' User defined remarks that will appear next to the check number.
    ''' <summary>
    ''' CkPrefix, CkNum and CkSuffix are not cleared, so check numbering carries over a reset.
    ''' </summary>
    Public Sub Reset()
        Name = ""
        Id = ""
        SSN = ""
        Rmks = ""
        Addr = ""
        City = ""
        State = ""
        Zip = ""
        Catchup401Elegible = False
        Contribution401kYTDAmt = 0
        ContributionCatchup401kYTDAmt = 0
        Memo = ""
    End Sub
End Class


' This class holds payer information
Class PayerType
    Public Name As String       ' Payer Name.
    Public Addr1 As String      ' Payer Address.
    Public Addr2 As String      ' Address can span more than one line.
    Public City As String       ' Payer City.
    Public State As String      ' Payer State.
    Public Zip As String
    Public GrossUpDesc As String    ' Detailed description of 'Gross-up' for Federal withholding.
    Public TiersCount As Integer    ' Total number of 'Tiers' payer wishes to match on his/her Plan
    ' where payer will match a certain amount more up to the employee contribution.  I'm thinking
    ' typically it's two or less o the right plan.
    Public Max401Rate As Double     ' Max percent of employee gross wages that payer wish to allow as a contribution.
    ''' <summary>
    ''' Each payer starts with two tiers whose Type is 0, that is MatchNone, which ends the plan
    ''' until a tier is set.
    ''' </summary>
    <VBFixedArray(2)> Public Plan401Tiers() As Plan401TierType = {New Plan401TierType, New Plan401TierType}
End Class

Class Plan401TierType
    Public Enum MatchType
        MatchNone = 0       ' Indicate end of plan.
        MatchPercent = 1    ' A percent match.
        MatchAmount = 2     ' A dollar amount match.
    End Enum
    ''' <summary>
    ''' An Integer rather than MatchType, so values outside 0 to 2 are not rejected here.
    ''' </summary>
    Public Type As Integer      ' Per enumerated constants above.
    Public Match As Double      ' Amount for this Tier, either percent or dollar amount.
    Public MaxMatch As Double   ' Ending point for this match.
End Class
