Option Compare Text
Imports Microsoft.Win32
Imports System.IO
Imports altevia.PayBreezeII.pbSupport
Imports altevia.PayBreezeII.UserDataClasses
Imports Altevia.TaxEngine.Wrapper
Imports Altevia.TaxEngine.pbInterfaces

Module pbGlobal

    'Placeholder for the tax engine.
    Friend WithEvents gEngine As TaxWrapper
    'Needs to go here so that it is fully initialized.
    Friend gSummary As Summary
    Friend gEval As New pbEval

    '2011-09-27 - modified this list so any state (city or county) could be
    '             added to it.
    Friend gValidStates As New Dictionary(Of String, ITaxObjInfo)

    Friend gEarnLines As New List(Of pbEarnLine)
    '2009-09-13 - starting using Generic List
    Friend gDedLines As New List(Of pbDed)
    '2009-09-13 - starting using Generic List
    Friend gCalcDedLines As New List(Of pbCalcDed)
    Friend gEarnTypes As EarningsTypes
    Friend gDedTypes As Deductions
    '2011-09-27 - changed this list (so I would know exactly which type of object
    '             was being put into the list.
    Friend gPreTaxPlans As New List(Of pbPreTaxPlan)

    '2010-06-09 - Added so the Data could be accessed EASILY from other forms
    Friend gUserData As UserData

    '2011-09-27 - changed to object so it now holds a PayeeType object.
    '2013-09-04 - changed from PayeeType object to gPayee
    Friend gPayee As New PayeeType
    '2013-09-04 - changed from PayerType object to gPayer
    Friend gPayer As New PayerType

    ''' <summary>
    ''' This is read when the module is first touched, which is before Main's check for a missing
    ''' font. It does not see the fallback font set there.
    ''' </summary>
    Friend gCurrentFont As Font = My.Settings.DeftFont

    Friend Const gAmtFormat As String = "C"
    ''' <summary>
    ''' This gives two to five decimals. For example, 7.5 shows as "7.50" and 0.123456 as "0.12346".
    ''' </summary>
    Friend Const gRateFormat As String = "#0.00###"
    Friend Const gMaxAmt As Double = 10000000000.0

    ''' <summary>
    ''' GetRealFontSizes overwrites these values at startup. The ascending order is what gives "one
    ''' step larger" its meaning.
    ''' </summary>
    Friend gRealFntSizes() As Single = {6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16}

    Private mTaxCatalogRevision As String
    Public Property TaxCatalogRevision() As String
        Get
            Return mTaxCatalogRevision
        End Get
        Friend Set(ByVal value As String)
            mTaxCatalogRevision = value
        End Set
    End Property
    Private mProperRevision As String
    Public ReadOnly Property ProperRevision() As String
        Get
            Return mProperRevision
        End Get
    End Property
    Private mProperEffDate As Date
    Public ReadOnly Property ProperEffDate() As Date
        Get
            Return mProperEffDate
        End Get
    End Property
    Private mProperImpDate As Date
    Public ReadOnly Property ProperImpDate() As Date
        Get
            Return mProperImpDate
        End Get
    End Property

    Friend Enum OutputOptions
        pbPrinterOnly
        pbFileOnly
        pbBoth
    End Enum

    Friend Enum FileOptions
        pbGiveError
        pbAppend
        pbOverwrite
    End Enum
    Friend gDeftBrowser As String

    Friend gSuperPowers As Boolean = True

    Private mHasValidLic As Boolean = False
    Public ReadOnly Property HasValidLic() As Boolean
        Get
            Return mHasValidLic
        End Get
    End Property
    Private mIsInitialized As Boolean = False
    Public ReadOnly Property IsInitialized() As Boolean
        Get
            Return mIsInitialized
        End Get
    End Property
    Private mRegion As Integer
    Public ReadOnly Property TheRegion() As Integer
        Get
            Return mRegion
        End Get
    End Property
    '2011-09-27 - added so child forms could use to determine if they
    '             can/cannot carry on.  Expired, Demo, OR Missing License file
    '             are the reasons to NOT carry on.
    Private mIsDemo As Boolean
    Public ReadOnly Property IsDemo() As Boolean
        Get
            Return mIsDemo
        End Get
    End Property

    Private mStartState As String
    Public ReadOnly Property StartState() As String
        Get
            Return mStartState
        End Get
    End Property

    Private mRegionIdStr As String
    Public ReadOnly Property RegionIdStr() As String
        Get
            Return mRegionIdStr
        End Get
    End Property

    '2010-07-06 - added so ability to link to another name for Additional Info
    Private mLinkedTaxTableRev As String
    Public Property LinkedTaxTable() As String
        Get
            Return mLinkedTaxTableRev
        End Get
        Set(ByVal value As String)
            mLinkedTaxTableRev = value
        End Set
    End Property

    '2010-08-13 - added so can prevent processing in pbRevDateChanged
    '             when we are in process of linking.
    Private mLinkedTableIsCurrent As Boolean
    Public Property LinkedTableIsCurrent() As Boolean
        Get
            Return mLinkedTableIsCurrent
        End Get
        Set(ByVal value As Boolean)
            mLinkedTableIsCurrent = value
        End Set
    End Property

    Friend Structure LicCodes
        Friend Year As Integer
        Friend Demo As Boolean
        Friend Region As Integer
    End Structure
    Private mAllLicCodes As New List(Of LicCodes)
    Public ReadOnly Property AllLicCodes() As List(Of LicCodes)
        Get
            Return mAllLicCodes
        End Get
    End Property
    Private mLicYear As Integer
    Public ReadOnly Property LicYear() As Integer
        Get
            Return mLicYear
        End Get
    End Property
    ''' <summary>
    ''' This stays the calendar year, not the license year chosen in Main, until ChangeYear is
    ''' called.
    ''' </summary>
    Private mSelectedYear As Integer = Now.Year
    Public ReadOnly Property SelectedYear() As Integer
        Get
            Return mSelectedYear
        End Get
    End Property

    Friend gCurrentpbNumControl As pbNumTextBox = Nothing

    Public Sub Main()

        If Not CheckForLic() Then
            End
        End If
        Dim IsCurrentYear As Boolean = False
        Dim TheLic As LicCodes
        For Each TheLic In AllLicCodes
            If TheLic.Year = Now.Year Then
                IsCurrentYear = True
                Exit For
            End If
        Next

        If IsCurrentYear = False Then
            'They do not have the Current Year, hence use the First Year found.
            TheLic = AllLicCodes(0)
        End If

        Try
            gEngine = New TaxWrapper(TheLic.Year, TheLic.Region, TheLic.Demo)
        Catch ex As ApplicationException
            mHasValidLic = False
            ' IsInitialized becomes True even when the engine fails. It only means Main has
            ' finished, so callers must also check HasValidLic. On this path gEngine stays Nothing
            ' and no states or payer data are loaded.
            mIsInitialized = True
            Exit Sub
        End Try

        'Give the user a reminder AFTER we upgrade to the new year.
        If TheLic.Year <> AllLicCodes(0).Year Then
            ' The reminder shows at most once per first-entry year, because NewYearMsg records the
            ' year it was last shown.
            If AllLicCodes(0).Year <> My.Settings.NewYearMsg Then
                GiveWarn(pbWarn.pbRevisionButtonReminder)
                My.Settings.NewYearMsg = AllLicCodes(0).Year
            End If
        End If

        Dim TheCatalogRevisions As ICatalogRevision() = gEngine.CatalogRevisions
        Dim i As Integer
        ' The first revision whose EffectiveDate has passed wins, so the order of CatalogRevisions
        ' decides the result. If none qualifies, TaxCatalogRevision stays Nothing and both dates
        ' keep Date's default value.
        For i = 0 To TheCatalogRevisions.Length - 1
            Dim rev As ICatalogRevision = TheCatalogRevisions(i)
            If rev.EffectiveDate <= Now Then
                mTaxCatalogRevision = rev.RevisionCode
                mProperEffDate = rev.EffectiveDate
                mProperImpDate = rev.ImplementationDate
                Exit For
            End If
        Next
        '2016-Feb-16 ' Added to CYA in case a font is not set.
        '          this could be due to a corrupted settings file.
        If My.Settings.CurFont Is Nothing Then
            Dim fnt As New Font("Microsoft Sans Serif", 8.0!, FontStyle.Regular)
            My.Settings.CurFont = fnt
            My.Settings.DeftFont = fnt
        End If
        'end 2016-Feb-16

        'This routine fills an array which is used in the Public Sub ChangeFont.
        'This essentially is used to toggle between a Big and Little font by the user.
        GetRealFontSizes()

        ' ProperRevision keeps the startup revision even after TaxCatalogRevision is later set by
        ' other code.
        mProperRevision = mTaxCatalogRevision
        mRegion = TheLic.Region
        mIsDemo = TheLic.Demo
        LoadStates()
        LoadPayer()
        mHasValidLic = True
        mIsInitialized = True
    End Sub

    Private Sub GetRealFontSizes()
        Dim FntWithSize As Font
        Dim LastIdx As Integer = gRealFntSizes.GetLength(0) - 1
        For i = 0 To LastIdx
            ' This uses DeftFont's name, so it must run after the fallback above has set DeftFont.
            FntWithSize = New Font(My.Settings.DeftFont.Name, gRealFntSizes(i), FontStyle.Regular)
            ' The size the Font reports is stored back, so GetGroupBoxFont compares its exact
            ' Single values against sizes of real fonts.
            gRealFntSizes(i) = FntWithSize.Size
        Next
    End Sub

    Friend Function GetDeftBrowser() As String
        Const mKeyTxt As String = "htmlfile\shell\open\command"
        Dim mBrowserLoc As Object

        Dim RegKey As RegistryKey = My.Computer.Registry.ClassesRoot.OpenSubKey(mKeyTxt, False)
        If RegKey Is Nothing Then
            MsgBox("Unable to retrieve browser key information from the registry.")
            Return ""
        End If
        Try
            mBrowserLoc = RegKey.GetValue("")
        Finally
            RegKey.Close()
        End Try
        If mBrowserLoc Is Nothing Then
            MsgBox("Unable to retrieve default browser information from the registry.")
            Return ""
        End If
        ' The command is split on double quotes, so the text between the first pair of quotes is
        ' returned. For example, "C:\x\b.exe" -url "%1" gives C:\x\b.exe. An unquoted path yields
        ' fewer than two parts.
        Dim LocList() As String = Split(mBrowserLoc.ToString, """")
        If LocList.GetLength(0) < 2 Then
            MsgBox("Unable to retrieve default browser information from the registry (" & mBrowserLoc.ToString & ").")
            Return ""
        End If

        Return LocList(1)

    End Function

    Private Function CheckForLic() As Boolean

        Dim mPwd As String = ""
        Dim mLicInfo As New LicCheck(mPwd)
        '2015-Aug-14
        '2015-Mar-22 - With 2015, no bad license file will be delivered 
        '               because pbOpeningForm already checks for proper
        '               paths, and gives instructions to the user if the Lic is not found.
        '               Hence, if the file is present, it will be good.
        If mLicInfo.LicNotValid = True Then
            'file exists, but can't be read .. alert the user.
            GiveFatalError(pbFatalError.pbLicIsCorrupt)
            Return False
        End If

        If mLicInfo.FileNotFound Then
            'Check if we have already done the demo message today
            'and if not, replace it with todays date....
            Dim todayStr As String = DateString
            ' The demo warning appears at most once per calendar day. The setting is saved at once
            ' so the next start sees it.
            If My.Settings.DemoMsgDate <> todayStr Then
                GiveWarn(pbWarn.pbDemoAssumed)
                My.Settings.DemoMsgDate = todayStr
                My.Settings.Save()
            End If
            mIsDemo = True
            ' With no license file, the program runs in demo mode with region 1 ("50+ State").
            mRegion = 1
        Else
            mIsDemo = False
            mRegion = mLicInfo.Region
        End If

        mLicYear = mLicInfo.LicYear

        Dim VersionList As Integer() = Altevia.TaxEngine.Wrapper.TaxWrapper.AvailableYears
        Dim ver As Integer
        For Each ver In VersionList
            Dim TheCodes As New LicCodes
            TheCodes.Year = ver
            TheCodes.Region = mRegion
            Select Case ver
                ' Case order matters: years beyond the next one are always demo, the next year
                ' gets the grace window, and the license year and earlier years take the license's
                ' own demo flag.
                Case Is > mLicYear + 1
                    TheCodes.Demo = True
                Case mLicYear + 1
                    ' The next tax year runs as licensed only while the date 15 days back still
                    ' falls in the license year. For license year Y, year Y+1 is non-demo through
                    ' January 15 of Y+1 and becomes demo from January 16. The pbNeedNewLic text
                    ' quotes the same deadline.
                    If Now.AddDays(-15).Year <> mLicYear Then
                        'Can Not upgrade, so this has to be a demo version
                        TheCodes.Demo = True
                    Else
                        If Now.Year = mLicYear + 1 Then
                            GiveWarn(pbWarn.pbNeedNewLic)
                        End If
                        TheCodes.Demo = False
                    End If
                Case Else
                    'We have the current lic year
                    'Either in 1 of 3 possible states:
                    '1. Expired as of Today
                    '2. Good Demo
                    '3. Paid for, and good thru YEAR.
                    TheCodes.Demo = mIsDemo
            End Select
            AllLicCodes.Add(TheCodes)
        Next
        Return True
    End Function

    Private Sub LoadStates()
        mStartState = My.Settings.LastStateUsed
        '2011-12-02 - Added the following List variable so we could sort the data
        '             BY State Name.  Thus NC would list RIGHT after North Carolina
        '             whether it is the State, OR a County, City, Borough, OR 
        '             Parish in North Carolina.
        Dim States As New List(Of ITaxObjInfo)
        Dim StartStateFound As Boolean = False
        Dim TheState As ITaxObjInfo
        For Each TheState In gEngine.ValidStates
            ' Add throws if the engine returns two entries with the same Abr.
            gValidStates.Add(TheState.Abr, TheState)
            '2011-12-02 - The following all have to do with sorting the List Of States.
            '             I know the program has a sort routine, however I didn't want
            '             this to happen until at the very end.  Additionally, I only
            '             want States with good data to show up.
            '             NOTE:  This list includes both States AND local agencies.
            States.Add(TheState)
            ' Under Option Compare Text, this name match ignores case.
            If TheState.Name = mStartState Then StartStateFound = True
        Next
        ' Region values are bit codes 1, 2, 4, 8, 16, 32 and 64, and a negative value marks a
        ' one-state demo. Any other value leaves RegionIdStr Nothing and StartState as last used.
        Select Case TheRegion
            Case Is < 0         'This denotes demo of 1 state
                ' Demo regions always start on the first state the engine returns, whatever was
                ' last used. This needs at least one valid state.
                mRegionIdStr = States(0).Name & " Only"
                mStartState = States(0).Name
            Case 1
                mRegionIdStr = "50+ State"
                If StartStateFound = False Then
                    mStartState = "California"
                End If

            Case 2
                mRegionIdStr = "Western Region"
                If StartStateFound = False Then
                    mStartState = "California"
                End If

            Case 4
                mRegionIdStr = "Southern Region"
                If StartStateFound = False Then
                    mStartState = "Georgia"
                End If

            Case 8
                mRegionIdStr = "Eastern Region"
                If StartStateFound = False Then
                    mStartState = "New York"
                End If

            Case 16
                mRegionIdStr = "Mid-West Region"
                If StartStateFound = False Then
                    mStartState = "Illinois"
                End If
            Case 32     'This denotes California (1) and any Locals demo.
                mRegionIdStr = "California Only"
                mStartState = States(0).Name

            Case 64     'This denotes Federal Only Demo (with SS).
                mRegionIdStr = "Federal Only"
                mStartState = States(0).Name


        End Select
    End Sub

    Friend Sub ChangeYear(ByVal NewDate As Date, ByVal UseImpDate As Boolean)
        ' If no license entry matches the year, the demo flag and region keep their previous
        ' values. The engine is then asked for that year anyway.
        mSelectedYear = NewDate.Year
        For Each TheLic In AllLicCodes
            If TheLic.Year = mSelectedYear Then
                mIsDemo = TheLic.Demo
                mRegion = TheLic.Region
            End If
        Next
        gEngine.SelectCatalog(NewDate, TheRegion, IsDemo, UseImpDate)
    End Sub

    Friend Sub ChangeFont(ByVal cont As Control, ByVal fnt As Font)
        'Roll through all objects on the form
        '2009-06-25 - I can now set the Groups on the Printed Form.
        Dim gbFont As Font = GetGroupBoxFont(fnt)
        Dim uFont As New Font(fnt.Name, fnt.Size, FontStyle.Underline)
        DoChange(cont, fnt, gbFont, uFont)
    End Sub

    ''' <summary>
    ''' Only a control with children is recursed into, so a GroupBox with no children takes the leaf
    ''' path and gets fnt, not gbfont. A leaf that is already underlined stays underlined.
    ''' </summary>
    Private Sub DoChange(ByVal cont As Control, ByVal fnt As Font, ByVal gbfont As Font, ByVal ufont As Font)

        If TypeOf cont Is GroupBox Then
            cont.Font = gbfont
        Else
            cont.Font = fnt
        End If
        For Each ctrl As Control In cont.Controls
            If ctrl.HasChildren = True Then
                DoChange(ctrl, fnt, gbfont, ufont)
            ElseIf ctrl.Font.Underline Then
                ctrl.Font = ufont
            Else
                ctrl.Font = fnt
            End If
        Next

    End Sub

    ''' <summary>
    ''' The group box font is bold and one table step larger than the base font. For example, base 8
    ''' gives bold 9. At the largest size (16), or with a size not in the table, it is bold at the
    ''' same size.
    ''' </summary>
    Friend Function GetGroupBoxFont(ByVal BaseFont As Font) As Font
        Dim LastIdx As Integer = gRealFntSizes.GetLength(0) - 1
        For i = 0 To LastIdx
            If gRealFntSizes(i) = BaseFont.Size AndAlso i < LastIdx Then
                Dim newfnt As New Font(BaseFont.FontFamily, gRealFntSizes(i + 1), FontStyle.Bold)
                Return newfnt
            End If
        Next
        Return New Font(BaseFont.FontFamily, BaseFont.Size, FontStyle.Bold)

    End Function

    ''' <summary>
    ''' This does a linear scan matched on Id and returns "" when no entry matches. GetStAbr follows
    ''' the same rule.
    ''' </summary>
    Public Function GetStName(ByVal Id As pbTaxObjId) As String
        For Each TheState In gValidStates.Values
            If TheState.Id = CInt(Id) Then
                Return TheState.Name
            End If
        Next
        Return ""
    End Function

    Public Function GetStAbr(ByVal Id As pbTaxObjId) As String
        For Each TheState In gValidStates.Values
            If TheState.Id = CInt(Id) Then
                Return TheState.Abr
            End If
        Next
        Return ""

    End Function

    Public Enum pbWarn
        pbDemoAssumed
        pbNeedNewLic
        pbNeedEarningsW4
        pbNeedEarnings401k
        pbByValNotPositive
        pbToValToSmall
        pbValGreaterThanMax
        pbNoW4ReportsSelected
        pbNoHelpAvailableYet
        pbNothingToDisplay
        pbNoPlaceToPaste
        pbInFileEOF
        pbNoGrossUpLineAvailable
        pbRevisionButtonReminder
    End Enum
    Public Sub GiveWarn(ByVal TheWarning As pbWarn)

        Dim mMsg As String = ""
        Dim mCaption As String = "PayBreeze Warning"
        Select Case TheWarning
            '2015-Mar-26 Moved pbFoundUpDate (def as 0) to ERROR.pbRevisionsMissing(3).
            Case pbWarn.pbDemoAssumed
                mMsg = "No Valid License File found. Setting Demo Mode."
            Case pbWarn.pbNeedNewLic
                Dim yr As String = (mLicYear + 1).ToString
                mMsg = "You have acquired a tax update for " & yr & vbCrLf
                mMsg &= "But you have not installed the the license file for " & yr & vbCrLf
                mMsg &= "You have until January 15, " & yr & " to do so."
            Case pbWarn.pbNeedEarningsW4
                mMsg = "You must setup a typical paycheck with positive" & vbCrLf
                mMsg &= "earnings to access the W-4 Calculator."
            Case pbWarn.pbNoW4ReportsSelected
                mMsg = "You have no reports selected.  Please select at" & vbCrLf
                mMsg &= "least one status to report."
            Case pbWarn.pbNeedEarnings401k
                mMsg = "You must setup a typical paycheck with positive" & vbCrLf
                mMsg &= "earnings to access the 401(k) assistant."
            Case pbWarn.pbByValNotPositive
                mMsg = "The 'To Value' must be greater than zero."
            Case pbWarn.pbToValToSmall
                mMsg = "The 'To Value' must be >= the 'From Value'."
            Case pbWarn.pbValGreaterThanMax
                mMsg = "The 'To' Value is greater than the company maximum."
            Case pbWarn.pbNoHelpAvailableYet
                mMsg = "Help is not yet available."
            Case pbWarn.pbNothingToDisplay
                mMsg = "You have not accumulated anything; nothing to display."
            Case pbWarn.pbNoPlaceToPaste
                mMsg = "Not valid for your current location on the PayBreeze Form."
            Case pbWarn.pbInFileEOF
                mMsg = "End of file reached on import file."
            Case pbWarn.pbNoGrossUpLineAvailable
                mMsg = "No line available to add a gross-up line." & vbCrLf
                mMsg &= "Unlocking Net Pay Field."
            Case pbWarn.pbRevisionButtonReminder
                mMsg = "Remember that until January 1st you will need to use the" & vbCrLf
                mMsg &= "Revision Button to move to next years tax tables."

        End Select
        ' A warning with no Case here shows an empty message box.
        MsgBox(mMsg, MsgBoxStyle.Exclamation, mCaption)
    End Sub

    Public Enum pbError
        pbRateToLarge
        pbAmtToLarge
        pbEmptyInFile
        pbRevisionsMissing
    End Enum
    Public Sub GiveError(ByVal theError As pbError)
        Dim mMsg As String = ""
        Dim mCaption As String = "PayBreeze Error"
        Select Case theError
            Case pbError.pbRateToLarge
                mMsg = "Rates must be less then 99.9"
            Case pbError.pbAmtToLarge
                ' The "C" format follows the current culture. In US English, gMaxAmt shows as
                ' $10,000,000,000.00.
                Dim Amt As String = Format(gMaxAmt, gAmtFormat)
                mMsg = "Dollar Amounts must be less then " & Amt
            Case pbError.pbEmptyInFile
                mMsg = "The import file you selected is empty."
            Case pbError.pbRevisionsMissing
                mMsg = "The pbRevisions.xml file is missing"

        End Select
        MsgBox(mMsg, MsgBoxStyle.Exclamation, mCaption)
    End Sub
    Public Enum pbFatalError
        pbLicIsCorrupt
    End Enum
    ''' <summary>
    ''' End stops the application at once, so the caller never gets control back.
    ''' </summary>
    Public Sub GiveFatalError(ByVal TheError As pbFatalError)
        Dim mMsg As String = ""
        Select Case TheError
            Case pbFatalError.pbLicIsCorrupt
                mMsg = "Your License File is Corrupted."
        End Select
        mMsg &= vbCrLf & "Contact PayBreeze Support."
        MessageBox.Show(mMsg, "PayBreeze Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End
    End Sub

    Private Sub Engine_ErrorOccured(ByVal ErrorCode As Integer) Handles gEngine.ErrorOccured
        ' The engine's code is cast to pbError, and a space goes before each capital letter of its
        ' name. For example, 3 shows as "error:pb Revisions Missing". A code outside the enum
        ' shows as digits.
        Dim tErr As pbError = ErrorCode
        Dim strError As String = tErr.ToString
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In strError
            If Char.IsUpper(c) Then sb.Append(" ")
            sb.Append(c)
        Next
        MessageBox.Show("The Tax Engine has reported the following error:" & sb.ToString)
    End Sub

    '2013-09-04 - New Method - Purpose is to Load the Gross-Up Document Data.
    Private Sub LoadPayer()
        Dim Settings = My.Settings
        '2013-09-04 - we are going to have more generalized operation for the PAYER 
        '             we are going to be adding more files to hold the data.  These
        '             files won't necessarily have all the initialized data that
        '             BP II uses, such as emp or company name, address, city, state
        '             zip info.  Let's not have more code run if the data is not
        '             complete.  Initially we have added the Last Paystubs YTD Data
        '             its number of tiers and companies match data 
        With gPayer
            .Name = Settings.CompanyName
            .TiersCount = Settings.CompanyTierCount
            .Addr1 = Settings.CompanyAddr1
            .Addr2 = Settings.CompanyAddr2
            .City = Settings.CompanyCity
            .State = Settings.CompanyState
            .Zip = Settings.CompanyZip
            '2013-09-13 - Need to always have a max rate of at least 15%
            '             Therefore, I am adding code to ensure it is always
            '             at least 15%.
            .Max401Rate = Settings.CompanyMax401Rate
            ' Only a stored 0 is replaced with 15. Any other value, even one below 15, is kept as
            ' stored.
            If .Max401Rate = 0 Then .Max401Rate = 15
            .TiersCount = Settings.CompanyTierCount
            ' Both tiers are always loaded whatever TiersCount says, so Plan401Tiers must hold at
            ' least two entries.
            .Plan401Tiers(0).Type = Settings.CompanyTier1Type
            .Plan401Tiers(0).Match = Settings.CompanyTier1Match
            .Plan401Tiers(0).MaxMatch = Settings.CompanyTier1Max
            .Plan401Tiers(1).Type = Settings.CompanyTier2Type
            .Plan401Tiers(1).Match = Settings.CompanyTier2Match
            .Plan401Tiers(1).MaxMatch = Settings.CompanyTier2Max
        End With
    End Sub

End Module
