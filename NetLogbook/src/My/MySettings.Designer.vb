Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.14.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            SettingsAccess.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared Function GetInstance() As MySettings
                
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
        End Function
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property MainLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("MainLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("MainLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30, 100")>  _
        Public Property AircraftLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("AircraftLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("AircraftLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PicFileName() As String
            Get
                Return CType(Me("PicFileName"),String)
            End Get
            Set
                Me("PicFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property AirfieldsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("AirfieldsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("AirfieldsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("840, 500")>  _
        Public Property AirfieldsSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("AirfieldsSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("AirfieldsSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property BFwdLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("BFwdLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("BFwdLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1000, 500")>  _
        Public Property BFwdSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("BFwdSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("BFwdSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property SearchType() As Integer
            Get
                Return CType(Me("SearchType"),Integer)
            End Get
            Set
                Me("SearchType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("28, 14")>  _
        Public Property AirfieldSelectorLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("AirfieldSelectorLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("AirfieldSelectorLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100, 100")>  _
        Public Property CalculatorLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("CalculatorLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("CalculatorLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10, 30")>  _
        Public Property CoverLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("CoverLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("CoverLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property UsePassword() As String
            Get
                Return CType(Me("UsePassword"),String)
            End Get
            Set
                Me("UsePassword") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ToID() As String
            Get
                Return CType(Me("ToID"),String)
            End Get
            Set
                Me("ToID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SyncExpiry() As String
            Get
                Return CType(Me("SyncExpiry"),String)
            End Get
            Set
                Me("SyncExpiry") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1000, 500")>  _
        Public Property TotalsSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("TotalsSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("TotalsSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10, 10")>  _
        Public Property TotalsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("TotalsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("TotalsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100, 100")>  _
        Public Property SunriseLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("SunriseLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("SunriseLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightBlue")>  _
        Public Property RowC2() As Global.System.Drawing.Color
            Get
                Return CType(Me("RowC2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RowC2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightGreen")>  _
        Public Property RowC1() As Global.System.Drawing.Color
            Get
                Return CType(Me("RowC1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RowC1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("200, 20")>  _
        Public Property OptionsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("OptionsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("OptionsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial Narrow, 6.75pt")>  _
        Public Property NormFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("NormFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("NormFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Civil Twilight (JAA)")>  _
        Public Property NightMode() As String
            Get
                Return CType(Me("NightMode"),String)
            End Get
            Set
                Me("NightMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2000, 1000")>  _
        Public Property MainSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("MainSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("MainSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100, 80")>  _
        Public Property LogEntryLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("LogEntryLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("LogEntryLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("JAA")>  _
        Public Property LogBookStyle() As String
            Get
                Return CType(Me("LogBookStyle"),String)
            End Get
            Set
                Me("LogBookStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("400, 500")>  _
        Public Property LFlownSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("LFlownSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("LFlownSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10, 30")>  _
        Public Property LFlownLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("LFlownLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("LFlownLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property PMarginRight() As Integer
            Get
                Return CType(Me("PMarginRight"),Integer)
            End Get
            Set
                Me("PMarginRight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property PMarginLeft() As Integer
            Get
                Return CType(Me("PMarginLeft"),Integer)
            End Get
            Set
                Me("PMarginLeft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property PMarginGutter() As Integer
            Get
                Return CType(Me("PMarginGutter"),Integer)
            End Get
            Set
                Me("PMarginGutter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SQLCEloc() As String
            Get
                Return CType(Me("SQLCEloc"),String)
            End Get
            Set
                Me("SQLCEloc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("11")>  _
        Public Property PMarginTop() As Integer
            Get
                Return CType(Me("PMarginTop"),Integer)
            End Get
            Set
                Me("PMarginTop") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property PMarginBottom() As Integer
            Get
                Return CType(Me("PMarginBottom"),Integer)
            End Get
            Set
                Me("PMarginBottom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property app() As String
            Get
                Return CType(Me("app"),String)
            End Get
            Set
                Me("app") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Book() As String
            Get
                Return CType(Me("Book"),String)
            End Get
            Set
                Me("Book") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property dec() As String
            Get
                Return CType(Me("dec"),String)
            End Get
            Set
                Me("dec") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("G-")>  _
        Public Property et0() As String
            Get
                Return CType(Me("et0"),String)
            End Get
            Set
                Me("et0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Self")>  _
        Public Property et1() As String
            Get
                Return CType(Me("et1"),String)
            End Get
            Set
                Me("et1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property et10() As String
            Get
                Return CType(Me("et10"),String)
            End Get
            Set
                Me("et10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property et11() As String
            Get
                Return CType(Me("et11"),String)
            End Get
            Set
                Me("et11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property et12() As String
            Get
                Return CType(Me("et12"),String)
            End Get
            Set
                Me("et12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property et13() As String
            Get
                Return CType(Me("et13"),String)
            End Get
            Set
                Me("et13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Self")>  _
        Public Property et2() As String
            Get
                Return CType(Me("et2"),String)
            End Get
            Set
                Me("et2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property et3() As String
            Get
                Return CType(Me("et3"),String)
            End Get
            Set
                Me("et3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property et4() As String
            Get
                Return CType(Me("et4"),String)
            End Get
            Set
                Me("et4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property et5() As String
            Get
                Return CType(Me("et5"),String)
            End Get
            Set
                Me("et5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property et6() As String
            Get
                Return CType(Me("et6"),String)
            End Get
            Set
                Me("et6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property et7() As String
            Get
                Return CType(Me("et7"),String)
            End Get
            Set
                Me("et7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property et8() As String
            Get
                Return CType(Me("et8"),String)
            End Get
            Set
                Me("et8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property et9() As String
            Get
                Return CType(Me("et9"),String)
            End Get
            Set
                Me("et9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property ExpiryWarn() As String
            Get
                Return CType(Me("ExpiryWarn"),String)
            End Get
            Set
                Me("ExpiryWarn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("101111")>  _
        Public Property fill() As String
            Get
                Return CType(Me("fill"),String)
            End Get
            Set
                Me("fill") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FindComb() As String
            Get
                Return CType(Me("FindComb"),String)
            End Get
            Set
                Me("FindComb") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FindComp1() As String
            Get
                Return CType(Me("FindComp1"),String)
            End Get
            Set
                Me("FindComp1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FindComp2() As String
            Get
                Return CType(Me("FindComp2"),String)
            End Get
            Set
                Me("FindComp2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30, 10")>  _
        Public Property FindLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("FindLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("FindLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FindName1() As String
            Get
                Return CType(Me("FindName1"),String)
            End Get
            Set
                Me("FindName1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FindName2() As String
            Get
                Return CType(Me("FindName2"),String)
            End Get
            Set
                Me("FindName2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800, 500")>  _
        Public Property FindSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("FindSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("FindSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UserName() As String
            Get
                Return CType(Me("UserName"),String)
            End Get
            Set
                Me("UserName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("500, 500")>  _
        Public Property SimPageSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("SimPageSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("SimPageSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 90")>  _
        Public Property SimPageLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("SimPageLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("SimPageLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Recent1() As String
            Get
                Return CType(Me("Recent1"),String)
            End Get
            Set
                Me("Recent1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Recent2() As String
            Get
                Return CType(Me("Recent2"),String)
            End Get
            Set
                Me("Recent2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Recent3() As String
            Get
                Return CType(Me("Recent3"),String)
            End Get
            Set
                Me("Recent3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Recent4() As String
            Get
                Return CType(Me("Recent4"),String)
            End Get
            Set
                Me("Recent4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Recent5() As String
            Get
                Return CType(Me("Recent5"),String)
            End Get
            Set
                Me("Recent5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("120, 30")>  _
        Public Property ValidateLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("ValidateLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("ValidateLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ptoDate() As Date
            Get
                Return CType(Me("ptoDate"),Date)
            End Get
            Set
                Me("ptoDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Psummary() As String
            Get
                Return CType(Me("Psummary"),String)
            End Get
            Set
                Me("Psummary") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100, 100")>  _
        Public Property PrintSelectorLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("PrintSelectorLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("PrintSelectorLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100, 100")>  _
        Public Property PrintPageSetupLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("PrintPageSetupLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("PrintPageSetupLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PrinterPause() As Boolean
            Get
                Return CType(Me("PrinterPause"),Boolean)
            End Get
            Set
                Me("PrinterPause") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PrinterBW() As Boolean
            Get
                Return CType(Me("PrinterBW"),Boolean)
            End Get
            Set
                Me("PrinterBW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100, 80")>  _
        Public Property SimEntryLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("SimEntryLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("SimEntryLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property PreviewCol() As Integer
            Get
                Return CType(Me("PreviewCol"),Integer)
            End Get
            Set
                Me("PreviewCol") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PrearCover() As String
            Get
                Return CType(Me("PrearCover"),String)
            End Get
            Set
                Me("PrearCover") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Pprevious() As String
            Get
                Return CType(Me("Pprevious"),String)
            End Get
            Set
                Me("Pprevious") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Ppersonal() As String
            Get
                Return CType(Me("Ppersonal"),String)
            End Get
            Set
                Me("Ppersonal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PfrontCover() As String
            Get
                Return CType(Me("PfrontCover"),String)
            End Get
            Set
                Me("PfrontCover") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PfromDate() As Date
            Get
                Return CType(Me("PfromDate"),Date)
            End Get
            Set
                Me("PfromDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Pflights() As String
            Get
                Return CType(Me("Pflights"),String)
            End Get
            Set
                Me("Pflights") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Pexpiry() As String
            Get
                Return CType(Me("Pexpiry"),String)
            End Get
            Set
                Me("Pexpiry") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property PeopleLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("PeopleLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("PeopleLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Pdateselection() As Boolean
            Get
                Return CType(Me("Pdateselection"),Boolean)
            End Get
            Set
                Me("Pdateselection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Pairports() As String
            Get
                Return CType(Me("Pairports"),String)
            End Get
            Set
                Me("Pairports") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Paircraft() As String
            Get
                Return CType(Me("Paircraft"),String)
            End Get
            Set
                Me("Paircraft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1003, 500")>  _
        Public Property LogPageSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("LogPageSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("LogPageSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("7, 8")>  _
        Public Property LogPageLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("LogPageLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("LogPageLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LocStyles() As String
            Get
                Return CType(Me("LocStyles"),String)
            End Get
            Set
                Me("LocStyles") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LocBackUp() As String
            Get
                Return CType(Me("LocBackUp"),String)
            End Get
            Set
                Me("LocBackUp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LocAirfields() As String
            Get
                Return CType(Me("LocAirfields"),String)
            End Get
            Set
                Me("LocAirfields") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastPrintedDate() As Date
            Get
                Return CType(Me("LastPrintedDate"),Date)
            End Get
            Set
                Me("LastPrintedDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150, 150")>  _
        Public Property ImportPpcLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("ImportPpcLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("ImportPpcLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150, 150")>  _
        Public Property ImportExportLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("ImportExportLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("ImportExportLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("700, 500")>  _
        Public Property GraphsSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("GraphsSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("GraphsSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10, 30")>  _
        Public Property GraphsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("GraphsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("GraphsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FromID() As String
            Get
                Return CType(Me("FromID"),String)
            End Get
            Set
                Me("FromID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FindVal2() As String
            Get
                Return CType(Me("FindVal2"),String)
            End Get
            Set
                Me("FindVal2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FindVal1() As String
            Get
                Return CType(Me("FindVal1"),String)
            End Get
            Set
                Me("FindVal1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100, 400")>  _
        Public Property EditAirfieldsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("EditAirfieldsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("EditAirfieldsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NewUpdate() As Boolean
            Get
                Return CType(Me("NewUpdate"),Boolean)
            End Get
            Set
                Me("NewUpdate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property et14() As String
            Get
                Return CType(Me("et14"),String)
            End Get
            Set
                Me("et14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RequireUpdate() As Boolean
            Get
                Return CType(Me("RequireUpdate"),Boolean)
            End Get
            Set
                Me("RequireUpdate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LocFDPTables() As String
            Get
                Return CType(Me("LocFDPTables"),String)
            End Get
            Set
                Me("LocFDPTables") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LocDuty() As String
            Get
                Return CType(Me("LocDuty"),String)
            End Get
            Set
                Me("LocDuty") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("365")>  _
        Public Property LastDutyHours() As Integer
            Get
                Return CType(Me("LastDutyHours"),Integer)
            End Get
            Set
                Me("LastDutyHours") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("90")>  _
        Public Property NextDutyHours() As Integer
            Get
                Return CType(Me("NextDutyHours"),Integer)
            End Get
            Set
                Me("NextDutyHours") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3300")>  _
        Public Property day7C() As Integer
            Get
                Return CType(Me("day7C"),Integer)
            End Get
            Set
                Me("day7C") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5700")>  _
        Public Property day14C() As Integer
            Get
                Return CType(Me("day14C"),Integer)
            End Get
            Set
                Me("day14C") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("11400")>  _
        Public Property day28C() As Integer
            Get
                Return CType(Me("day28C"),Integer)
            End Get
            Set
                Me("day28C") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3600")>  _
        Public Property day7L() As Integer
            Get
                Return CType(Me("day7L"),Integer)
            End Get
            Set
                Me("day7L") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5700")>  _
        Public Property day14L() As Integer
            Get
                Return CType(Me("day14L"),Integer)
            End Get
            Set
                Me("day14L") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("11400")>  _
        Public Property day28L() As Integer
            Get
                Return CType(Me("day28L"),Integer)
            End Get
            Set
                Me("day28L") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Orange")>  _
        Public Property DutyCcol() As Global.System.Drawing.Color
            Get
                Return CType(Me("DutyCcol"),Global.System.Drawing.Color)
            End Get
            Set
                Me("DutyCcol") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property DutyLcol() As Global.System.Drawing.Color
            Get
                Return CType(Me("DutyLcol"),Global.System.Drawing.Color)
            End Get
            Set
                Me("DutyLcol") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightCyan")>  _
        Public Property DayOffcol() As Global.System.Drawing.Color
            Get
                Return CType(Me("DayOffcol"),Global.System.Drawing.Color)
            End Get
            Set
                Me("DayOffcol") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightBlue")>  _
        Public Property HalfDutycol() As Global.System.Drawing.Color
            Get
                Return CType(Me("HalfDutycol"),Global.System.Drawing.Color)
            End Get
            Set
                Me("HalfDutycol") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("MediumSlateBlue")>  _
        Public Property Dutycol() As Global.System.Drawing.Color
            Get
                Return CType(Me("Dutycol"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Dutycol") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30, 30")>  _
        Public Property DutyTimesLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("DutyTimesLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("DutyTimesLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10, 10")>  _
        Public Property FrmDutyLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("FrmDutyLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("FrmDutyLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10, 10")>  _
        Public Property FDPlocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("FDPlocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("FDPlocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NeverReport() As Boolean
            Get
                Return CType(Me("NeverReport"),Boolean)
            End Get
            Set
                Me("NeverReport") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastUpdateChk() As Date
            Get
                Return CType(Me("LastUpdateChk"),Date)
            End Get
            Set
                Me("LastUpdateChk") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10, 30")>  _
        Public Property StatsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("StatsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("StatsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("620, 530")>  _
        Public Property StatsSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("StatsSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("StatsSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property DaysBeforeBackup() As Integer
            Get
                Return CType(Me("DaysBeforeBackup"),Integer)
            End Get
            Set
                Me("DaysBeforeBackup") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastBackupDate() As Date
            Get
                Return CType(Me("LastBackupDate"),Date)
            End Get
            Set
                Me("LastBackupDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Signature() As String
            Get
                Return CType(Me("Signature"),String)
            End Get
            Set
                Me("Signature") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property pAirfieldOrder() As String
            Get
                Return CType(Me("pAirfieldOrder"),String)
            End Get
            Set
                Me("pAirfieldOrder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<ArrayOfString xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbCrLf & _
            "  <string>170</string>" & vbCrLf & _
            "  <string>100</string>" & vbCrLf & _
            "  <string>95</string>" & vbCrLf & _
            "  <string>75</string>" & vbCrLf & _
            "  <string>75</string>" & vbCrLf & _
            "  <string>50</string>" & vbCrLf & _
            "  <string>50</string>" & vbCrLf & _
            "  <string>75</string>" & vbCrLf & _
            "  <string>75</string>" & vbCrLf & _
            "</ArrayOfString>")>  _
        Public Property AirfieldsWidths() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("AirfieldsWidths"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("AirfieldsWidths") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<ArrayOfString xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbCrLf & _
            "  <string>100</string>" & vbCrLf & _
            "  <string>100</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>100</string>" & vbCrLf & _
            "  <string>100</string>" & vbCrLf & _
            "</ArrayOfString>")>  _
        Public Property FGFEwidths() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("FGFEwidths"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("FGFEwidths") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<ArrayOfString xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbCrLf & _
            "  <string>90</string>" & vbCrLf & _
            "  <string>90</string>" & vbCrLf & _
            "  <string>90</string>" & vbCrLf & _
            "  <string>90</string>" & vbCrLf & _
            "  <string>90</string>" & vbCrLf & _
            "  <string>90</string>" & vbCrLf & _
            "  <string>90</string>" & vbCrLf & _
            "</ArrayOfString>")>  _
        Public Property FGAFwidths() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("FGAFwidths"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("FGAFwidths") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<ArrayOfString xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbCrLf & _
            "  <string />" & vbCrLf & _
            "</ArrayOfString>")>  _
        Public Property UserNames() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("UserNames"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("UserNames") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<ArrayOfString xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbCrLf & _
            "  <string />" & vbCrLf & _
            "</ArrayOfString>")>  _
        Public Property UserLicenses() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("UserLicenses"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("UserLicenses") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<ArrayOfString xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbCrLf & _
            "  <string>75</string>" & vbCrLf & _
            "  <string>75</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "  <string>60</string>" & vbCrLf & _
            "</ArrayOfString>")>  _
        Public Property TotalsWidths() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("TotalsWidths"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("TotalsWidths") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<ArrayOfString xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbCrLf & _
            "  <string>90</string>" & vbCrLf & _
            "  <string>90</string>" & vbCrLf & _
            "  <string>90</string>" & vbCrLf & _
            "</ArrayOfString>")>  _
        Public Property ExpiryWidths() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("ExpiryWidths"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("ExpiryWidths") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<ArrayOfString xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbCrLf & _
            "  <string />" & vbCrLf & _
            "</ArrayOfString>")>  _
        Public Property FindSelectedFields() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("FindSelectedFields"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("FindSelectedFields") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<ArrayOfString xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbCrLf & _
            "  <string>100</string>" & vbCrLf & _
            "  <string>100</string>" & vbCrLf & _
            "  <string>100</string>" & vbCrLf & _
            "  <string>100</string>" & vbCrLf & _
            "  <string>200</string>" & vbCrLf & _
            "  <string>200</string>" & vbCrLf & _
            "</ArrayOfString>")>  _
        Public Property SimPageWidths() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("SimPageWidths"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("SimPageWidths") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<ArrayOfString xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbCrLf & _
            "  <string>70</string>" & vbCrLf & _
            "  <string>70</string>" & vbCrLf & _
            "  <string>50</string>" & vbCrLf & _
            "  <string>85</string>" & vbCrLf & _
            "  <string>85</string>" & vbCrLf & _
            "  <string>85</string>" & vbCrLf & _
            "  <string>85</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>55</string>" & vbCrLf & _
            "  <string>120</string>" & vbCrLf & _
            "  <string>100</string>" & vbCrLf & _
            "</ArrayOfString>")>  _
        Public Property LogPageWidths() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("LogPageWidths"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("LogPageWidths") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<ArrayOfString xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbCrLf & _
            "  <string>-7278960</string>" & vbCrLf & _
            "  <string>-5383962</string>" & vbCrLf & _
            "  <string>-16711681</string>" & vbCrLf & _
            "  <string>-1644806</string>" & vbCrLf & _
            "  <string>-8586240</string>" & vbCrLf & _
            "  <string>-16744320</string>" & vbCrLf & _
            "  <string>-657956</string>" & vbCrLf & _
            "  <string>-16776961</string>" & vbCrLf & _
            "  <string>-6943</string>" & vbCrLf & _
            "  <string>-2354116</string>" & vbCrLf & _
            "  <string>-256</string>" & vbCrLf & _
            "  <string>-7667573</string>" & vbCrLf & _
            "  <string>-29696</string>" & vbCrLf & _
            "  <string>-1468806</string>" & vbCrLf & _
            "  <string>-5103070</string>" & vbCrLf & _
            "  <string>-7650029</string>" & vbCrLf & _
            "  <string>-893273</string>" & vbCrLf & _
            "</ArrayOfString>")>  _
        Public Property GraphColors() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("GraphColors"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("GraphColors") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Name")>  _
        Public Property pAirfield_Order1() As String
            Get
                Return CType(Me("pAirfield_Order1"),String)
            End Get
            Set
                Me("pAirfield_Order1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ICAO")>  _
        Public Property pAirfield_Order2() As String
            Get
                Return CType(Me("pAirfield_Order2"),String)
            End Get
            Set
                Me("pAirfield_Order2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("IATA")>  _
        Public Property pAirfield_Order3() As String
            Get
                Return CType(Me("pAirfield_Order3"),String)
            End Get
            Set
                Me("pAirfield_Order3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("FAA")>  _
        Public Property pAirfield_Order4() As String
            Get
                Return CType(Me("pAirfield_Order4"),String)
            End Get
            Set
                Me("pAirfield_Order4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CurrentModel() As String
            Get
                Return CType(Me("CurrentModel"),String)
            End Get
            Set
                Me("CurrentModel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DeviceFolder() As String
            Get
                Return CType(Me("DeviceFolder"),String)
            End Get
            Set
                Me("DeviceFolder") = value
            End Set
        End Property
    End Class
End Namespace
