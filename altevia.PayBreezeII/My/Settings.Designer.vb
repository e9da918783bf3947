Option Compare Text
Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CurFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CurFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("CurSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("CurSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("CurLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("CurLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("172")>  _
        Public Property SplitterDistance() As Integer
            Get
                Return CType(Me("SplitterDistance"),Integer)
            End Get
            Set
                Me("SplitterDistance") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property PreTaxLineCount() As Integer
            Get
                Return CType(Me("PreTaxLineCount"),Integer)
            End Get
            Set
                Me("PreTaxLineCount") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<Plan Name>")>  _
        Public Property PreTax1Desc() As String
            Get
                Return CType(Me("PreTax1Desc"),String)
            End Get
            Set
                Me("PreTax1Desc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Plan401k")>  _
        Public Property PreTax1Type() As Global.Altevia.TaxEngine.pbInterfaces.pbPreTaxType
            Get
                Return CType(Me("PreTax1Type"),Global.Altevia.TaxEngine.pbInterfaces.pbPreTaxType)
            End Get
            Set
                Me("PreTax1Type") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<Plan Name>")>  _
        Public Property PreTax2Desc() As String
            Get
                Return CType(Me("PreTax2Desc"),String)
            End Get
            Set
                Me("PreTax2Desc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Plan125")>  _
        Public Property PreTax2Type() As Global.Altevia.TaxEngine.pbInterfaces.pbPreTaxType
            Get
                Return CType(Me("PreTax2Type"),Global.Altevia.TaxEngine.pbInterfaces.pbPreTaxType)
            End Get
            Set
                Me("PreTax2Type") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<Plan Name>")>  _
        Public Property PreTax3Desc() As String
            Get
                Return CType(Me("PreTax3Desc"),String)
            End Get
            Set
                Me("PreTax3Desc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Plan125")>  _
        Public Property PreTax3Type() As Global.Altevia.TaxEngine.pbInterfaces.pbPreTaxType
            Get
                Return CType(Me("PreTax3Type"),Global.Altevia.TaxEngine.pbInterfaces.pbPreTaxType)
            End Get
            Set
                Me("PreTax3Type") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<Plan Name>")>  _
        Public Property PreTax4Desc() As String
            Get
                Return CType(Me("PreTax4Desc"),String)
            End Get
            Set
                Me("PreTax4Desc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Plan125")>  _
        Public Property PreTax4Type() As Global.Altevia.TaxEngine.pbInterfaces.pbPreTaxType
            Get
                Return CType(Me("PreTax4Type"),Global.Altevia.TaxEngine.pbInterfaces.pbPreTaxType)
            End Get
            Set
                Me("PreTax4Type") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<Plan Name>")>  _
        Public Property PreTax5Desc() As String
            Get
                Return CType(Me("PreTax5Desc"),String)
            End Get
            Set
                Me("PreTax5Desc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PlanHSA")>  _
        Public Property PreTax5Type() As Global.Altevia.TaxEngine.pbInterfaces.pbPreTaxType
            Get
                Return CType(Me("PreTax5Type"),Global.Altevia.TaxEngine.pbInterfaces.pbPreTaxType)
            End Get
            Set
                Me("PreTax5Type") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<Plan Name>")>  _
        Public Property PreTax6Desc() As String
            Get
                Return CType(Me("PreTax6Desc"),String)
            End Get
            Set
                Me("PreTax6Desc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Plan401kCatchUp")>  _
        Public Property PreTax6Type() As Global.Altevia.TaxEngine.pbInterfaces.pbPreTaxType
            Get
                Return CType(Me("PreTax6Type"),Global.Altevia.TaxEngine.pbInterfaces.pbPreTaxType)
            End Get
            Set
                Me("PreTax6Type") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PreTax1IsPercent() As Boolean
            Get
                Return CType(Me("PreTax1IsPercent"),Boolean)
            End Get
            Set
                Me("PreTax1IsPercent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PreTax2IsPercent() As Boolean
            Get
                Return CType(Me("PreTax2IsPercent"),Boolean)
            End Get
            Set
                Me("PreTax2IsPercent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PreTax3IsPercent() As Boolean
            Get
                Return CType(Me("PreTax3IsPercent"),Boolean)
            End Get
            Set
                Me("PreTax3IsPercent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PreTax4IsPercent() As Boolean
            Get
                Return CType(Me("PreTax4IsPercent"),Boolean)
            End Get
            Set
                Me("PreTax4IsPercent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PreTax5IsPercent() As Boolean
            Get
                Return CType(Me("PreTax5IsPercent"),Boolean)
            End Get
            Set
                Me("PreTax5IsPercent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PreTax6IsPercent() As Boolean
            Get
                Return CType(Me("PreTax6IsPercent"),Boolean)
            End Get
            Set
                Me("PreTax6IsPercent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property UsingCalcDeductions() As Boolean
            Get
                Return CType(Me("UsingCalcDeductions"),Boolean)
            End Get
            Set
                Me("UsingCalcDeductions") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CalculatedDed1Desc() As String
            Get
                Return CType(Me("CalculatedDed1Desc"),String)
            End Get
            Set
                Me("CalculatedDed1Desc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CalculatedDed1Rate() As Double
            Get
                Return CType(Me("CalculatedDed1Rate"),Double)
            End Get
            Set
                Me("CalculatedDed1Rate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CalculatedDed2Desc() As String
            Get
                Return CType(Me("CalculatedDed2Desc"),String)
            End Get
            Set
                Me("CalculatedDed2Desc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CalculatedDed2Rate() As Double
            Get
                Return CType(Me("CalculatedDed2Rate"),Double)
            End Get
            Set
                Me("CalculatedDed2Rate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LastStateUsed() As String
            Get
                Return CType(Me("LastStateUsed"),String)
            End Get
            Set
                Me("LastStateUsed") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LastOtherUnits() As Double
            Get
                Return CType(Me("LastOtherUnits"),Double)
            End Get
            Set
                Me("LastOtherUnits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Weekly")>  _
        Public Property LastPayPeriod() As Global.Altevia.TaxEngine.pbInterfaces.pbPeriodWorked
            Get
                Return CType(Me("LastPayPeriod"),Global.Altevia.TaxEngine.pbInterfaces.pbPeriodWorked)
            End Get
            Set
                Me("LastPayPeriod") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Weeks")>  _
        Public Property LastOtherUnitType() As Global.Altevia.TaxEngine.pbInterfaces.pbOtherPeriodUnits
            Get
                Return CType(Me("LastOtherUnitType"),Global.Altevia.TaxEngine.pbInterfaces.pbOtherPeriodUnits)
            End Get
            Set
                Me("LastOtherUnitType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Not")>  _
        Public Property RoundedStates() As String
            Get
                Return CType(Me("RoundedStates"),String)
            End Get
            Set
                Me("RoundedStates") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CompanyName() As String
            Get
                Return CType(Me("CompanyName"),String)
            End Get
            Set
                Me("CompanyName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CompanyAddr1() As String
            Get
                Return CType(Me("CompanyAddr1"),String)
            End Get
            Set
                Me("CompanyAddr1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CompanyAddr2() As String
            Get
                Return CType(Me("CompanyAddr2"),String)
            End Get
            Set
                Me("CompanyAddr2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CompanyCity() As String
            Get
                Return CType(Me("CompanyCity"),String)
            End Get
            Set
                Me("CompanyCity") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gross Up Results")>  _
        Public Property GrossUpLineDesc() As String
            Get
                Return CType(Me("GrossUpLineDesc"),String)
            End Get
            Set
                Me("GrossUpLineDesc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ResetOnPrint() As Boolean
            Get
                Return CType(Me("ResetOnPrint"),Boolean)
            End Get
            Set
                Me("ResetOnPrint") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property EarnDescClear() As Boolean
            Get
                Return CType(Me("EarnDescClear"),Boolean)
            End Get
            Set
                Me("EarnDescClear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property EarnHrsClear() As Boolean
            Get
                Return CType(Me("EarnHrsClear"),Boolean)
            End Get
            Set
                Me("EarnHrsClear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DedDescClear() As Boolean
            Get
                Return CType(Me("DedDescClear"),Boolean)
            End Get
            Set
                Me("DedDescClear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DedAmtClear() As Boolean
            Get
                Return CType(Me("DedAmtClear"),Boolean)
            End Get
            Set
                Me("DedAmtClear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property OutputMode() As Integer
            Get
                Return CType(Me("OutputMode"),Integer)
            End Get
            Set
                Me("OutputMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FileMode() As Integer
            Get
                Return CType(Me("FileMode"),Integer)
            End Get
            Set
                Me("FileMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property CopyCount() As Integer
            Get
                Return CType(Me("CopyCount"),Integer)
            End Get
            Set
                Me("CopyCount") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FedRestore() As Boolean
            Get
                Return CType(Me("FedRestore"),Boolean)
            End Get
            Set
                Me("FedRestore") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property StateRestore() As Boolean
            Get
                Return CType(Me("StateRestore"),Boolean)
            End Get
            Set
                Me("StateRestore") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property EarnRateClear() As Boolean
            Get
                Return CType(Me("EarnRateClear"),Boolean)
            End Get
            Set
                Me("EarnRateClear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("#,##0.00##")>  _
        Public Property ElRateFormat() As String
            Get
                Return CType(Me("ElRateFormat"),String)
            End Get
            Set
                Me("ElRateFormat") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("#,##0.00##")>  _
        Public Property ElHrsFormat() As String
            Get
                Return CType(Me("ElHrsFormat"),String)
            End Get
            Set
                Me("ElHrsFormat") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\LocalData.sdf")>  _
        Public ReadOnly Property LocalDataConnectionString() As String
            Get
                Return CType(Me("LocalDataConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MemoString() As String
            Get
                Return CType(Me("MemoString"),String)
            End Get
            Set
                Me("MemoString") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RemarksDefault() As String
            Get
                Return CType(Me("RemarksDefault"),String)
            End Get
            Set
                Me("RemarksDefault") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MemoTemplate() As String
            Get
                Return CType(Me("MemoTemplate"),String)
            End Get
            Set
                Me("MemoTemplate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 7.8pt")>  _
        Public Property DeftFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("DeftFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("DeftFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800, 600")>  _
        Public Property DeftSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("DeftSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("DeftSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CompanyTierCount() As Integer
            Get
                Return CType(Me("CompanyTierCount"),Integer)
            End Get
            Set
                Me("CompanyTierCount") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CompanyMax401Rate() As Double
            Get
                Return CType(Me("CompanyMax401Rate"),Double)
            End Get
            Set
                Me("CompanyMax401Rate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CompanyTier1Type() As Integer
            Get
                Return CType(Me("CompanyTier1Type"),Integer)
            End Get
            Set
                Me("CompanyTier1Type") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CompanyTier1Match() As Double
            Get
                Return CType(Me("CompanyTier1Match"),Double)
            End Get
            Set
                Me("CompanyTier1Match") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CompanyTier1Max() As Double
            Get
                Return CType(Me("CompanyTier1Max"),Double)
            End Get
            Set
                Me("CompanyTier1Max") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CompanyTier2Type() As Integer
            Get
                Return CType(Me("CompanyTier2Type"),Integer)
            End Get
            Set
                Me("CompanyTier2Type") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CompanyTier2Match() As Double
            Get
                Return CType(Me("CompanyTier2Match"),Double)
            End Get
            Set
                Me("CompanyTier2Match") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CompanyTier2Max() As Double
            Get
                Return CType(Me("CompanyTier2Max"),Double)
            End Get
            Set
                Me("CompanyTier2Max") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CompanyState() As String
            Get
                Return CType(Me("CompanyState"),String)
            End Get
            Set
                Me("CompanyState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CompanyZip() As String
            Get
                Return CType(Me("CompanyZip"),String)
            End Get
            Set
                Me("CompanyZip") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PrinterName() As String
            Get
                Return CType(Me("PrinterName"),String)
            End Get
            Set
                Me("PrinterName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PrinterCopies() As String
            Get
                Return CType(Me("PrinterCopies"),String)
            End Get
            Set
                Me("PrinterCopies") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property EarnTypeVersion() As Integer
            Get
                Return CType(Me("EarnTypeVersion"),Integer)
            End Get
            Set
                Me("EarnTypeVersion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CheckNum() As Integer
            Get
                Return CType(Me("CheckNum"),Integer)
            End Get
            Set
                Me("CheckNum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CheckPrefix() As String
            Get
                Return CType(Me("CheckPrefix"),String)
            End Get
            Set
                Me("CheckPrefix") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CheckSuffix() As String
            Get
                Return CType(Me("CheckSuffix"),String)
            End Get
            Set
                Me("CheckSuffix") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DemoMsgDate() As String
            Get
                Return CType(Me("DemoMsgDate"),String)
            End Get
            Set
                Me("DemoMsgDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Apply401kLimits() As Boolean
            Get
                Return CType(Me("Apply401kLimits"),Boolean)
            End Get
            Set
                Me("Apply401kLimits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property NewYearMsg() As Integer
            Get
                Return CType(Me("NewYearMsg"),Integer)
            End Get
            Set
                Me("NewYearMsg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ResetCORounding() As Boolean
            Get
                Return CType(Me("ResetCORounding"),Boolean)
            End Get
            Set
                Me("ResetCORounding") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ResetIDRounding() As Boolean
            Get
                Return CType(Me("ResetIDRounding"),Boolean)
            End Get
            Set
                Me("ResetIDRounding") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.altevia.PayBreezeII.My.MySettings
            Get
                Return Global.altevia.PayBreezeII.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
