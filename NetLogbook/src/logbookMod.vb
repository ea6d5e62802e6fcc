Imports System.IO
Imports System.Reflection

' The globals and helpers of the screens that LogPage.vb reaches through logbookMod.
Public Module logbookMod
    ' The data provider and the two connections: the logbook and the airports database.
    ' The provider is the data library built beside the program; module start-up loads it, so it
    ' is ready before any form creates a command from it.
    Public asm35 As Assembly = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DataHost.dll"))
    Public LogEntryCon As Object = NewConnection(My.Settings.Book)
    Public SecureCon As Object = NewConnection(My.Settings.LocAirfields)

    ''' <summary>A closed connection to the database file at path, made by the provider in asm35.</summary>
    Private Function NewConnection(ByVal path As String) As Object
        Dim con As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeConnection")
        con.ConnectionString = "Data Source=" & path
        Return con
    End Function

    ' Results of DayNight: the program keeps them in AppHelpers under the names of CalculateTravelSunEvents.
    Public Property gDay As Long
        Get
            Return DayMinutes
        End Get
        Set(ByVal value As Long)
            DayMinutes = value
        End Set
    End Property
    Public Property gNight As Long
        Get
            Return NightMinutes
        End Get
        Set(ByVal value As Long)
            NightMinutes = value
        End Set
    End Property
    Public ReadOnly Property gGCdist As Long
        Get
            Return DistanceArcMinutes
        End Get
    End Property
    Public ReadOnly Property gSpeed As Long
        Get
            Return AverageSpeed
        End Get
    End Property
    Public ReadOnly Property gTOday As Boolean
        Get
            Return TakeOffByDay
        End Get
    End Property
    Public ReadOnly Property gLAday As Boolean
        Get
            Return LandingByDay
        End Get
    End Property

    ' The airfield chosen in AirfieldSelector, the two ends of the leg and the aircraft added last.
    Public gafdID1, gafdID2, gSname, gReg, gicao, giata, gfaa As String
    ' The airfield's ident, name and position: the names under which AirfieldEditor and
    ' SunTimesForm keep them in AppHelpers. gid is the ident of an airfield the editor has added.
    Public Property gafldID As String
        Get
            Return PickedAirfieldKey
        End Get
        Set(ByVal value As String)
            PickedAirfieldKey = value
        End Set
    End Property
    Public Property gid As String
        Get
            Return PickedAirfieldKey
        End Get
        Set(ByVal value As String)
            PickedAirfieldKey = value
        End Set
    End Property
    Public Property gname As String
        Get
            Return PickedAirfield
        End Get
        Set(ByVal value As String)
            PickedAirfield = value
        End Set
    End Property
    Public Property glat As Double
        Get
            Return Latitude
        End Get
        Set(ByVal value As Double)
            Latitude = value
        End Set
    End Property
    Public Property glon As Double
        Get
            Return Longitude
        End Get
        Set(ByVal value As Double)
            Longitude = value
        End Set
    End Property

    ' The user, the option switches and the option texts are kept in AppHelpers.
    Public ReadOnly Property usr As String
        Get
            Return UserName
        End Get
    End Property
    Public ReadOnly Property opts As Long()
        Get
            Return OptionValues
        End Get
    End Property
    Public ReadOnly Property opdt As String()
        Get
            Return LabelTexts
        End Get
    End Property
    Public ReadOnly Property row1colour As Color
        Get
            Return PrimaryColor
        End Get
    End Property
    Public ReadOnly Property row2colour As Color
        Get
            Return SecondaryColor
        End Get
    End Property
    Public ReadOnly Property usePassword As Boolean
        Get
            Return CBool(My.Settings.UsePassword)
        End Get
    End Property

    ' Minutes as hours and minutes, e.g. 75 gives "1:15"; MinToStr4fig gives "01:15".
    Public Function MinToStr(ByVal mins As Object) As String
        Dim m As Long = CLng(Val(mins & ""))
        Return If(m < 0, "-", "") & (Math.Abs(m) \ 60) & ":" & (Math.Abs(m) Mod 60).ToString("00")
    End Function
    Public Function MinToStr4fig(ByVal mins As Object) As String
        Dim m As Long = CLng(Val(mins & ""))
        Return If(m < 0, "-", "") & (Math.Abs(m) \ 60).ToString("00") & ":" & (Math.Abs(m) Mod 60).ToString("00")
    End Function

    ' Day and night minutes, distance and speed of a leg: AppHelpers.CalculateTravelSunEvents.
    Public Sub DayNight(ByVal lat1 As Double, ByVal lon1 As Double, ByVal lat2 As Double, ByVal lon2 As Double, ByVal flightDate As Date, ByVal duration As Long, ByVal startMinute As Long)
        CalculateTravelSunEvents(lat1, lon1, lat2, lon2, flightDate, duration, startMinute)
    End Sub
    Public Function sun(ByVal day As Integer, ByVal month As Integer, ByVal year As Integer, ByVal lat As Double, ByVal lon As Double, ByVal zenith As Double, ByVal rising As Boolean) As String
        Return CalculateSunEventTime(day, month, year, lat, lon, zenith, rising)
    End Function

    Public Sub SetNewCurrentCulture()
        UseInvariantCulture()
    End Sub
    Public Sub ResetCurrentCulture()
        RestoreCulture()
    End Sub
    Public Function InternetConnectionAvailable() As Boolean
        Return IsNetworkAvailable()
    End Function

    ' The licence: the level that AppHelpers.GetLicenseLevel finds, kept in AppHelpers.SelectedIndex.
    Public Enum RegistrationStatusIs
        Unregistered = 0
        Evaluation = 1
        BetaTester = 2
        FullRetail = 3
    End Enum
    Public Function RegistrationStatus() As RegistrationStatusIs
        Return CType(SelectedIndex, RegistrationStatusIs)
    End Function
    ' Sets the level again once the user has changed (Cover).
    Public Sub security()
        SelectedIndex = GetLicenseLevel()
    End Sub
    Public Function EncryptName(ByVal text As String) As String
        Return EncryptText(text)
    End Function
    Public Sub RegisterUser(ByVal name As String)
        SaveUserName(name)
    End Sub
    ' The section PrintSelector marks to print last.
    Public Last As String
    ' The program's print document and gutter, kept in AppHelpers (PrintSetupDialog uses them).
    Public ReadOnly Property printdocument2 As Printing.PrintDocument
        Get
            Return PrintJob
        End Get
    End Property
    Public Property gutter As Integer
        Get
            Return PrintGutter
        End Get
        Set(ByVal value As Integer)
            PrintGutter = value
        End Set
    End Property
End Module
