Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Xml
Imports Microsoft.VisualBasic.CompilerServices

Module AppHelpers
#Region "Attribute declearation"
    Public HostAssembly As Assembly
    Public LogBookStyle As String
    Private airfieldsConnection As Object
    Private logbookConnection As Object
    Private stylesConnection As Object
    Private fdpTablesConnection As Object
    Public UserName As String
    Public PersonKey As String
    Public SelectedAircraft As String
    Public Latitude, Longitude As Double
    Public PickedAirfield As String
    Public SetLabel As String
    Public CityName As String
    Public PickedAirfieldKey As String
    Public FromAirfieldKey As String
    Public ToAirfieldKey As String
    Public ReportTitle As String
    Public PickedAirfieldName As String
    Public DistanceArcMinutes As Long
    Public TakeOffByDay As Boolean
    Public LandingByDay As Boolean
    Public DayMinutes As Long
    Public NightMinutes As Long
    Public AverageSpeed As Long
    Public PrimaryColor As Color
    Public SecondaryColor As Color
    Public AuxiliaryText As String
    Public DisplayFont As Font
    Public Notes As String
    Public HalfPageCount As Integer
    Public PrintGutter As Integer
    Public LastPrintSection As String
    Public CalculationKind As String
    Public SavedCulture As CultureInfo
    Public DutyConnection As Object
    Public DutyDaysBefore, DutyDaysAfter, Duty7DayWarning, Duty14DayWarning, Duty28DayWarning, Duty7DayLimit, Duty14DayLimit, Duty28DayLimit As Integer
    Public DutyWarningColor, DutyLimitColor, DayOffColor, HalfDutyColor, DutyColor As Color
    Public SelectedDate As DateTime

    Public OptionValues(17) As Long
    Public LabelTexts(8) As String
    Public SelectedIndex As Integer = 0
    Public PrintJob As New PrintDocument
    Public BookHasPassword As Boolean = False
    'Create a new instance of TripleDESCryptoServiceProvider
    Private ReadOnly tripleDes As New TripleDESCryptoServiceProvider
    Public DutyTopRowIndex As Integer = -1
    Private ReadOnly imageConverter As ImageConverter = New ImageConverter

    Friend Function GetAirfieldsConnection() As Object
        Return airfieldsConnection
    End Function
    <MethodImpl(MethodImplOptions.Synchronized)>
    Friend Sub SetAirfieldsConnection(ByVal value As Object)
        airfieldsConnection = value
    End Sub
    Friend Function GetLogbookConnection() As Object
        Return logbookConnection
    End Function
    <MethodImpl(MethodImplOptions.Synchronized)>
    Friend Sub SetLogbookConnection(ByVal value As Object)
        logbookConnection = value
    End Sub
    Friend Function GetStylesConnection() As Object
        Return stylesConnection
    End Function
    <MethodImpl(MethodImplOptions.Synchronized)>
    Friend Sub SetStylesConnection(ByVal value As Object)
        stylesConnection = value
    End Sub
    Friend Function GetFdpTablesConnection() As Object
        Return fdpTablesConnection
    End Function
    <MethodImpl(MethodImplOptions.Synchronized)>
    Friend Sub SetFdpTablesConnection(ByVal value As Object)
        fdpTablesConnection = value
    End Sub
#End Region
    Public Function ImageToBase64(ByVal picture As Image) As String
        Dim result As String
        If picture Is Nothing Then
            result = Nothing
        Else
            result = Convert.ToBase64String(DirectCast(imageConverter.ConvertTo(picture, GetType(Byte())), Byte()))
        End If
        Return result
    End Function
    Public Function Base64ToImage(ByVal text As String) As Image
        Dim result As Image
        If String.IsNullOrEmpty(text) Then
            result = Nothing
        Else
            Dim bytes As Byte() = Convert.FromBase64String(text)
            result = TryCast(imageConverter.ConvertFrom(bytes), Image)
        End If
        Return result
    End Function
    Public Function ImageToIcon(ByVal picture As Image) As Icon
        Dim result As Icon
        Using iconBitmap = New Bitmap(picture)
            result = Icon.FromHandle(iconBitmap.GetHicon())
        End Using
        Return result
    End Function
    Public Function FormatDecimalHours(ByVal value As Object) As String
        Dim result As String
        Dim minutes As Double = If(IsNumeric(value), Convert.ToDouble(value), 0.0)
        Dim sign As String = If(minutes < 0.0, StackGuard.cr(-1286644727), String.Empty)
        minutes = Math.Abs(minutes)
        If OptionValues(9) = -1 Then
            result = sign & (CLng(minutes) \ 60L) & StackGuard.cr(-1286658577) & Format(CDbl((minutes Mod 60) / 6), StackGuard.cr(-1286655684))
        Else
            result = sign & (CLng(minutes) \ 60L) & StackGuard.cr(-1286658805) & Format(CDbl(minutes Mod 60), StackGuard.cr(-1286658787))
        End If
        Return result
    End Function
    Public Function FormatSignedHoursMinutes(ByVal value As Object) As String
        Dim minutes As Double = If(IsNumeric(value), Convert.ToDouble(value), 0.0)
        Dim sign As String = If(minutes < 0.0, StackGuard.cr(-1286644727), String.Empty)
        Dim absoluteMinutes As Double = Math.Abs(minutes)
        Dim hoursPart As Integer = CInt(CLng(absoluteMinutes) \ 60L)
        Dim minutesPart As Integer = CInt(absoluteMinutes Mod 60)
        Return String.Format(StackGuard.cr(-1286670620), sign, hoursPart, minutesPart)
    End Function
    Public Function FormatHoursMinutesOrEmpty(ByVal value As Object) As String
        Dim result As String
        If Not IsNumeric(value) Then
            result = String.Empty
        Else
            Dim minutes As Double = Convert.ToDouble(value)
            Dim sign As String = If(minutes < 0.0, StackGuard.cr(-1286644727), String.Empty)
            Dim absoluteMinutes As Double = Math.Abs(minutes)
            Dim hoursPart As Integer = CInt(CLng(absoluteMinutes) \ 60L)
            Dim minutesPart As Integer = CInt(absoluteMinutes Mod 60)
            result = String.Format(StackGuard.cr(-1286670840), sign, hoursPart, minutesPart)
        End If
        Return result
    End Function
    Public Function DegreesToRadians(ByVal angle As Double) As Double
        Return angle * Math.PI / 180.0
    End Function
    Public Function RadiansToDegrees(ByVal angle As Double) As Double
        Return angle * 180.0 / Math.PI
    End Function
    Public Function CalculateSunEventTime(ByVal dayOfMonth As Integer, ByVal monthNumber As Integer, ByVal yearNumber As Integer, ByVal latitudeDegrees As Double, ByVal longitudeDegrees As Double, ByVal zenith As Double, ByVal isRising As Boolean) As String
        Dim n1 As Double = Math.Floor(275 * monthNumber / 9.0)
        Dim rightAscension As Double
        Dim result As String
        Dim sinDeclination As Double
        Dim n2 As Double = Math.Floor((monthNumber + 9) / 12.0)
        Dim n3 As Double = 1.0 + Math.Floor((yearNumber - 4 * Math.Floor(yearNumber / 4.0) + 2.0) / 3.0)
        Dim dayOfYear As Double = n1 - n2 * n3 + dayOfMonth - 30.0
        Dim longitudeHour As Double = longitudeDegrees / 15.0
        Dim approxTime As Double = dayOfYear + If(isRising, (6.0 - longitudeHour) / 24.0, (18.0 - longitudeHour) / 24.0)
        Dim meanAnomaly As Double = (0.9856 * approxTime) - 3.289
        Dim trueLongitude As Double = (meanAnomaly + (1.916 * Math.Sin(DegreesToRadians(meanAnomaly))) + (0.02 * Math.Sin(DegreesToRadians(2.0 * meanAnomaly))) + 282.634) Mod 360.0
        If trueLongitude < 0.0 Then trueLongitude += 360.0
        rightAscension = RadiansToDegrees(Math.Atan(0.91764 * Math.Tan(DegreesToRadians(trueLongitude)))) Mod 360.0
        If rightAscension < 0.0 Then rightAscension += 360.0
        rightAscension += (Math.Floor(trueLongitude / 90.0) * 90.0) - (Math.Floor(rightAscension / 90.0) * 90.0)
        rightAscension /= 15.0
        sinDeclination = 0.39782 * Math.Sin(DegreesToRadians(trueLongitude))
        Dim cosDeclination As Double = Math.Cos(Math.Asin(sinDeclination))
        Dim cosHourAngle As Double = (Math.Cos(DegreesToRadians(zenith)) - sinDeclination * Math.Sin(DegreesToRadians(latitudeDegrees))) / (cosDeclination * Math.Cos(DegreesToRadians(latitudeDegrees)))
        If cosHourAngle > 1.0 Then
            result = StackGuard.cr(-1286676681)
        ElseIf cosHourAngle < -1.0 Then
            result = StackGuard.cr(-1286676712)
        Else
            approxTime = (If(isRising, 360.0 - RadiansToDegrees(Math.Acos(cosHourAngle)), RadiansToDegrees(Math.Acos(cosHourAngle))) / 15.0) + rightAscension - (0.06571 * approxTime) - 6.622
            Dim utcTime As Double = approxTime - (longitudeHour Mod 24.0)
            If utcTime < 0.0 Then utcTime += 24.0 Else If utcTime >= 24.0 Then utcTime -= 24.0
            result = String.Format(StackGuard.cr(-1286670831), Int(utcTime), Int((utcTime - Int(utcTime)) * 60.0))
        End If
        Return result
    End Function
    Public Function FormatLatitude(ByVal value As Double) As String
        Dim result As String
        Try
            Dim hemisphere As String = If(value < 0.0, StackGuard.cr(-1286728040), StackGuard.cr(-1286670811))
            value = Math.Abs(value)
            Dim degrees As Integer = CInt(Int(value))
            Dim minutes As Double = (value - degrees) * 60.0
            result = String.Format(StackGuard.cr(-1286670787), hemisphere, degrees, minutes)
        Catch
            result = StackGuard.cr(-1286682873)
        End Try
        Return result
    End Function
    Public Function FormatLongitude(ByVal value As Double) As String
        Dim result As String
        Try
            Dim hemisphere As String = If(value < 0.0, StackGuard.cr(-1286670759), StackGuard.cr(-1286728064))
            value = Math.Abs(value)
            Dim degrees As Integer = CInt(Int(value))
            Dim minutes As Double = (value - degrees) * 60.0
            result = String.Format(StackGuard.cr(-1286670767), hemisphere, degrees, minutes)
        Catch
            result = StackGuard.cr(-1286682873)
        End Try
        Return result
    End Function
    Public Function ParseHoursMinutes(ByVal text As String) As Long
        Dim result As Long
        text = text.Trim()
        Dim separatorIndex As Integer = text.IndexOf(StackGuard.cr(-1286658805))
        Dim hoursValue As Double
        If separatorIndex = -1 Then
            If Double.TryParse(text, hoursValue) Then result = CLng(hoursValue * 60.0)
        Else
            Dim sign As Integer = If(text.StartsWith(StackGuard.cr(-1286644727)), -1, 1)
            Dim hoursPart, minutesPart As Integer
            If Integer.TryParse(text.Substring(0, separatorIndex), hoursPart) AndAlso Integer.TryParse(text.Substring(separatorIndex + 1), minutesPart) Then result = sign * ((Math.Abs(hoursPart) * 60) + minutesPart)
        End If
        Return result
    End Function
    Public Function CalculateTravelSunEvents(ByVal fromLatitude As Double, ByVal fromLongitude As Double, ByVal toLatitude As Double, ByVal toLongitude As Double, ByVal flightDate As DateTime, ByVal durationMinutes As Long, ByVal startMinute As Long) As Double
        Dim fraction As Double = 0.0
        Dim pointLatitude As Double
        Dim pointLongitude As Double
        Dim stepSize As Double

        Select Case durationMinutes
            Case 0
            Case Else
                Dim isFiveMinuteStep As Boolean = (OptionValues(17) = CDbl(StackGuard.cr(-1286653321)))
                Dim currentMinute As Long
                If isFiveMinuteStep Then
                    currentMinute = startMinute + 2
                Else
                    currentMinute = startMinute
                End If

                fromLatitude = DegreesToRadians(fromLatitude)
                toLatitude = DegreesToRadians(toLatitude)
                fromLongitude = DegreesToRadians(fromLongitude)
                toLongitude = DegreesToRadians(toLongitude)
                Dim arc As Double = 2.0 * Math.Asin(Math.Sqrt(Math.Pow(Math.Sin((fromLatitude - toLatitude) / 2.0), 2.0) + (Math.Cos(fromLatitude) * Math.Cos(toLatitude) * Math.Pow(Math.Sin((toLongitude - fromLongitude) / 2.0), 2.0))))
                DistanceArcMinutes = CLng(((arc * 180.0) * 60.0) / Math.PI)
                AverageSpeed = CLng((DistanceArcMinutes * 60) / durationMinutes)
                If isFiveMinuteStep Then stepSize = 5.0 / durationMinutes Else stepSize = 1.0 / durationMinutes
                DayMinutes = 0
                NightMinutes = 0
                Do While currentMinute < (startMinute + durationMinutes)
                    If DistanceArcMinutes = 0 Then
                        pointLatitude = RadiansToDegrees(fromLatitude)
                        pointLongitude = RadiansToDegrees(fromLongitude)
                    Else
                        Dim weightFrom As Double = Math.Sin((1.0 - fraction) * arc) / Math.Sin(arc)
                        Dim weightTo As Double = Math.Sin(fraction * arc) / Math.Sin(arc)
                        Dim xPart As Double = (weightFrom * Math.Cos(fromLatitude) * Math.Cos(-fromLongitude)) + (weightTo * Math.Cos(toLatitude) * Math.Cos(-toLongitude))
                        Dim yPart As Double = (weightFrom * Math.Cos(fromLatitude) * Math.Sin(-fromLongitude)) + (weightTo * Math.Cos(toLatitude) * Math.Sin(-toLongitude))
                        pointLatitude = RadiansToDegrees(Math.Atan2((weightFrom * Math.Sin(fromLatitude)) + (weightTo * Math.Sin(toLatitude)), Math.Sqrt(Math.Pow(xPart, 2.0) + Math.Pow(yPart, 2.0))))
                        pointLongitude = RadiansToDegrees(-Math.Atan2(yPart, xPart))
                    End If
                    Dim riseText As String
                    Dim setText As String
                    If CalculationKind = StackGuard.cr(-1286708133) Then
                        riseText = CalculateSunEventTime(flightDate.Day, flightDate.Month, flightDate.Year, pointLatitude, pointLongitude, 96.0, True)
                        If riseText = StackGuard.cr(-1286676681) Then
                            If isFiveMinuteStep Then NightMinutes += 5 Else NightMinutes += 1
                            LandingByDay = False
                        ElseIf riseText = StackGuard.cr(-1286676712) Then
                            If isFiveMinuteStep Then DayMinutes += 5 Else DayMinutes += 1
                            LandingByDay = True
                        Else
                            riseText = Trim(riseText)
                            Dim textLength As Integer = riseText.Length
                            Dim separatorIndex As Integer = riseText.IndexOf(StackGuard.cr(-1286658805))
                            Dim hoursPart As Integer = CInt(Val(riseText.Substring(0, separatorIndex)))
                            Dim sign As Integer = If(riseText.Substring(0, 1) = StackGuard.cr(-1286644727), -1, 1)
                            Dim minutesPart As Integer = CInt(Val(riseText.Substring(separatorIndex + 1, textLength - separatorIndex - 1)))
                            Dim riseMinutes As Double = sign * ((Math.Abs(hoursPart) * 60) + minutesPart)

                            setText = CalculateSunEventTime(flightDate.Day, flightDate.Month, flightDate.Year, pointLatitude, pointLongitude, 96.0, False)
                            setText = Trim(setText)
                            If setText = StackGuard.cr(-1286676681) Then
                                If isFiveMinuteStep Then NightMinutes += 5 Else NightMinutes += 1
                                LandingByDay = False
                            ElseIf setText = StackGuard.cr(-1286676712) Then
                                If isFiveMinuteStep Then DayMinutes += 5 Else DayMinutes += 1
                                LandingByDay = True
                            Else
                                textLength = setText.Length
                                separatorIndex = setText.IndexOf(StackGuard.cr(-1286658805))
                                hoursPart = CInt(Val(setText.Substring(0, separatorIndex)))
                                sign = If(setText.Substring(0, 1) = StackGuard.cr(-1286644727), -1, 1)
                                minutesPart = CInt(Val(setText.Substring(separatorIndex + 1, textLength - separatorIndex - 1)))
                                Dim setMinutes As Double = sign * ((Math.Abs(hoursPart) * 60) + minutesPart)
                                Dim timeOfDay As Long = currentMinute
                                If timeOfDay > 1440 Then
                                    timeOfDay -= 1440
                                End If

                                If setMinutes > riseMinutes Then
                                    If timeOfDay > riseMinutes AndAlso timeOfDay < setMinutes Then
                                        If isFiveMinuteStep Then DayMinutes += 5 Else DayMinutes += 1
                                        LandingByDay = True
                                    Else
                                        If isFiveMinuteStep Then NightMinutes += 5 Else NightMinutes += 1
                                        LandingByDay = False
                                    End If
                                ElseIf timeOfDay > riseMinutes OrElse timeOfDay < setMinutes Then
                                    If isFiveMinuteStep Then DayMinutes += 5 Else DayMinutes += 1
                                    LandingByDay = True
                                Else
                                    If isFiveMinuteStep Then NightMinutes += 5 Else NightMinutes += 1
                                    LandingByDay = False
                                End If
                            End If
                        End If
                    Else
                        riseText = CalculateSunEventTime(flightDate.Day, flightDate.Month, flightDate.Year, pointLatitude, pointLongitude, 90.83333, True)
                        If riseText = StackGuard.cr(-1286676681) Then
                            If isFiveMinuteStep Then NightMinutes += 5 Else NightMinutes += 1
                            LandingByDay = False
                        ElseIf riseText = StackGuard.cr(-1286676712) Then
                            If isFiveMinuteStep Then DayMinutes += 5 Else DayMinutes += 1
                            LandingByDay = True
                        Else
                            riseText = Trim(riseText)
                            Dim textLength As Integer = riseText.Length
                            Dim separatorIndex As Integer = riseText.IndexOf(StackGuard.cr(-1286658805))
                            Dim hoursPart As Integer = CInt(Val(riseText.Substring(0, separatorIndex)))
                            Dim sign As Integer = If(riseText.Substring(0, 1) = StackGuard.cr(-1286644727), -1, 1)
                            Dim minutesPart As Integer = CInt(Val(riseText.Substring(separatorIndex + 1, textLength - separatorIndex - 1)))
                            Dim riseMinutes As Double = sign * ((Math.Abs(hoursPart) * 60) + minutesPart)

                            setText = CalculateSunEventTime(flightDate.Day, flightDate.Month, flightDate.Year, pointLatitude, pointLongitude, 90.83333, False)
                            setText = Trim(setText)
                            textLength = setText.Length
                            separatorIndex = setText.IndexOf(StackGuard.cr(-1286658805))
                            hoursPart = CInt(Val(setText.Substring(0, separatorIndex)))
                            sign = If(setText.Substring(0, 1) = StackGuard.cr(-1286644727), -1, 1)
                            minutesPart = CInt(Val(setText.Substring(separatorIndex + 1, textLength - separatorIndex - 1)))
                            Dim setMinutes As Double = sign * ((Math.Abs(hoursPart) * 60) + minutesPart)
                            Dim timeOfDay As Long = currentMinute
                            If timeOfDay > 1440 Then
                                timeOfDay -= 1440
                            End If

                            If setMinutes > riseMinutes Then
                                If timeOfDay + 30 > riseMinutes AndAlso timeOfDay - 30 < setMinutes Then
                                    If isFiveMinuteStep Then DayMinutes += 5 Else DayMinutes += 1
                                    LandingByDay = True
                                Else
                                    If isFiveMinuteStep Then NightMinutes += 5 Else NightMinutes += 1
                                    LandingByDay = False
                                End If
                            ElseIf timeOfDay + 30 > riseMinutes OrElse timeOfDay - 30 < setMinutes Then
                                If isFiveMinuteStep Then DayMinutes += 5 Else DayMinutes += 1
                                LandingByDay = True
                            Else
                                If isFiveMinuteStep Then NightMinutes += 5 Else NightMinutes += 1
                                LandingByDay = False
                            End If
                        End If
                    End If

                    If fraction = 0 Then
                        If DayMinutes > 0 Then
                            TakeOffByDay = True
                        Else
                            TakeOffByDay = False
                        End If
                    End If

                    If isFiveMinuteStep Then currentMinute += 5 Else currentMinute += 1
                    fraction += stepSize
                Loop
        End Select
    End Function
    Public Sub ExportWorkbook(ByVal filePath As String, ByVal fileVersion As Integer, ByVal excelApp As Object, ByVal workbook As Object, ByVal worksheet As Object)
        Try
            excelApp = CreateObject(StackGuard.cr(-1286622863), String.Empty)
            workbook = CallByName(excelApp, StackGuard.cr(-1286621543), CallType.Get)
            workbook = CallByName(CallByName(excelApp, StackGuard.cr(-1286621543), CallType.Get), StackGuard.cr(-1286654914), CallType.Get)
            worksheet = CallByName(CallByName(workbook, StackGuard.cr(-1286621527), CallType.Get), StackGuard.cr(-1286654914), CallType.Get)
            CallByName(worksheet, StackGuard.cr(-1286654275), CallType.Let, StackGuard.cr(-1286620453))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 1), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286637931))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 2), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286661377))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 3), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619203))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 4), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619189))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 5), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286657128))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 6), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619954))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 7), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619938))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 8), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619922))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 9), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286635891))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 10), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619905))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 11), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286620147))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 12), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286620133))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 13), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286634763))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 14), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286634757))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 15), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619176))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 16), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619178))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 17), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619162))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 18), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619147))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 19), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619389))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 20), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619373))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 21), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619355))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 22), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619342))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 23), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286657495))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 24), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286657501))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 25), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619326))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 26), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619305))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 27), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619270))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 28), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286620017))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 29), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286634077))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 30), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286620014))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 31), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619975))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 32), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286628097))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 33), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286636029))
            CallByName(CallByName(CallByName(worksheet, StackGuard.cr(-1286670724), CallType.Get, StackGuard.cr(-1286670456), StackGuard.cr(-1286670461)), StackGuard.cr(-1286670435), CallType.Get), StackGuard.cr(-1286670442), CallType.Let, True)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670429)), StackGuard.cr(-1286670403), CallType.Let, 11)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670385)), StackGuard.cr(-1286670403), CallType.Let, 12)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670375)), StackGuard.cr(-1286670403), CallType.Let, 15)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670381)), StackGuard.cr(-1286670403), CallType.Let, 15)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670355)), StackGuard.cr(-1286670403), CallType.Let, 15)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670361)), StackGuard.cr(-1286670403), CallType.Let, 10)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670351)), StackGuard.cr(-1286670403), CallType.Let, 10)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670581)), StackGuard.cr(-1286670403), CallType.Let, 9)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670587)), StackGuard.cr(-1286670403), CallType.Let, 15)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670561)), StackGuard.cr(-1286670403), CallType.Let, 8)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670551)), StackGuard.cr(-1286670403), CallType.Let, 8)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670557)), StackGuard.cr(-1286670403), CallType.Let, 8)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670531)), StackGuard.cr(-1286670403), CallType.Let, 5)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670537)), StackGuard.cr(-1286670403), CallType.Let, 5)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670527)), StackGuard.cr(-1286670403), CallType.Let, 7)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670501)), StackGuard.cr(-1286670403), CallType.Let, 10)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670507)), StackGuard.cr(-1286670403), CallType.Let, 7)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670481)), StackGuard.cr(-1286670403), CallType.Let, 8)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670471)), StackGuard.cr(-1286670403), CallType.Let, 9)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670477)), StackGuard.cr(-1286670403), CallType.Let, 11)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671219)), StackGuard.cr(-1286670403), CallType.Let, 8)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671225)), StackGuard.cr(-1286670403), CallType.Let, 10)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671215)), StackGuard.cr(-1286670403), CallType.Let, 5)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671189)), StackGuard.cr(-1286670403), CallType.Let, 5)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671195)), StackGuard.cr(-1286670403), CallType.Let, 13)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671169)), StackGuard.cr(-1286670403), CallType.Let, 13)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671159)), StackGuard.cr(-1286670403), CallType.Let, 13)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671163)), StackGuard.cr(-1286670403), CallType.Let, 13)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671151)), StackGuard.cr(-1286670403), CallType.Let, 10)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671123)), StackGuard.cr(-1286670403), CallType.Let, 13)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671111)), StackGuard.cr(-1286670403), CallType.Let, 14)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671115)), StackGuard.cr(-1286670403), CallType.Let, 20)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286671359)), StackGuard.cr(-1286670403), CallType.Let, 25)
            worksheet = CallByName(CallByName(workbook, StackGuard.cr(-1286621527), CallType.Get), StackGuard.cr(-1286654914), CallType.Get)
            CallByName(worksheet, StackGuard.cr(-1286654275), CallType.Let, StackGuard.cr(-1286658391))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 1), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286637931))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 2), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286667989))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 3), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286620039))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 4), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286620042))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 5), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286657434))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 6), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619754))
            CallByName(CallByName(CallByName(worksheet, StackGuard.cr(-1286670724), CallType.Get, StackGuard.cr(-1286670456), StackGuard.cr(-1286671331)), StackGuard.cr(-1286670435), CallType.Get), StackGuard.cr(-1286670442), CallType.Let, True)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670429)), StackGuard.cr(-1286670403), CallType.Let, 11)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670381)), StackGuard.cr(-1286670403), CallType.Let, 21)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670355)), StackGuard.cr(-1286670403), CallType.Let, 21)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670361)), StackGuard.cr(-1286670403), CallType.Let, 21)
            worksheet = CallByName(CallByName(workbook, StackGuard.cr(-1286621527), CallType.Get), StackGuard.cr(-1286654914), CallType.Get)
            CallByName(worksheet, StackGuard.cr(-1286654275), CallType.Let, StackGuard.cr(-1286662932))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 1), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286661377))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 2), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286662915))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 3), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619651))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 4), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286662922))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 5), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286663161))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 6), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286663149))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 7), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286663916))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 8), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286663123))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 9), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286667686))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 10), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286667585))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 11), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286628336))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 12), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286661035))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 13), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286668285))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 14), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286619868))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 15), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286628252))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 16), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286628272))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 17), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286662765))
            CallByName(CallByName(worksheet, StackGuard.cr(-1286620305), CallType.Get, 1, 18), StackGuard.cr(-1286659573), CallType.Let, StackGuard.cr(-1286663873))
            CallByName(CallByName(CallByName(worksheet, StackGuard.cr(-1286670724), CallType.Get, StackGuard.cr(-1286670456), StackGuard.cr(-1286671340)), StackGuard.cr(-1286670435), CallType.Get), StackGuard.cr(-1286670442), CallType.Let, True)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670429)), StackGuard.cr(-1286670403), CallType.Let, 12)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670385)), StackGuard.cr(-1286670403), CallType.Let, 11)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670375)), StackGuard.cr(-1286670403), CallType.Let, 17)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670381)), StackGuard.cr(-1286670403), CallType.Let, 17)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670355)), StackGuard.cr(-1286670403), CallType.Let, 10)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670361)), StackGuard.cr(-1286670403), CallType.Let, 15)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670351)), StackGuard.cr(-1286670403), CallType.Let, 6)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670581)), StackGuard.cr(-1286670403), CallType.Let, 6)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670587)), StackGuard.cr(-1286670403), CallType.Let, 11)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670561)), StackGuard.cr(-1286670403), CallType.Let, 12)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670551)), StackGuard.cr(-1286670403), CallType.Let, 11)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670557)), StackGuard.cr(-1286670403), CallType.Let, 12)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670531)), StackGuard.cr(-1286670403), CallType.Let, 19)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670537)), StackGuard.cr(-1286670403), CallType.Let, 16)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670527)), StackGuard.cr(-1286670403), CallType.Let, 11)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670501)), StackGuard.cr(-1286670403), CallType.Let, 12)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670507)), StackGuard.cr(-1286670403), CallType.Let, 11)
            CallByName(CallByName(worksheet, StackGuard.cr(-1286726868), CallType.Get, StackGuard.cr(-1286670481)), StackGuard.cr(-1286670403), CallType.Let, 10)

            Dim itemCount As Integer = CInt(CallByName(CallByName(excelApp, StackGuard.cr(-1286671313), CallType.Get), StackGuard.cr(-1286636728), CallType.Get))
            If itemCount > 3 Then
                CallByName(excelApp, StackGuard.cr(-1286619474), CallType.Let, False)
                Dim itemIndex As Integer = itemCount
                Do While itemIndex > 3
                    CallByName(CallByName(excelApp, StackGuard.cr(-1286671313), CallType.Get, itemIndex), StackGuard.cr(-1286671302), CallType.Method)
                    itemIndex = CInt(CallByName(CallByName(excelApp, StackGuard.cr(-1286671313), CallType.Get), StackGuard.cr(-1286636728), CallType.Get))
                Loop
            End If

            Dim suffix As String = String.Empty
            Dim formatCode As Long

            If fileVersion < 12 Then
                suffix = StackGuard.cr(-1286620815)
                formatCode = -4143
            Else
                Select Case Path.GetExtension(filePath)
                    Case StackGuard.cr(-1286620815)
                        formatCode = 56
                    Case StackGuard.cr(-1286619510)
                        formatCode = 51
                    Case StackGuard.cr(-1286619514)
                        formatCode = 52
                    Case StackGuard.cr(-1286619502)
                        formatCode = 50
                    Case Else
                        formatCode = 56
                End Select
            End If

            Dim targetPath As String = Path.Combine(Path.GetDirectoryName(filePath), Path.GetFileNameWithoutExtension(filePath) & suffix)
            NewLateBinding.LateCall(workbook, Nothing, StackGuard.cr(-1286619470), New Object() {formatCode, targetPath}, New String() {StackGuard.cr(-1286619455)}, Nothing, Nothing, True)
            NewLateBinding.LateCall(workbook, Nothing, StackGuard.cr(-1286665711), New Object() {False}, New String() {StackGuard.cr(-1286619440)}, Nothing, Nothing, True)
            CallByName(excelApp, StackGuard.cr(-1286619422), CallType.Method)
            Marshal.ReleaseComObject(worksheet)
            Marshal.ReleaseComObject(workbook)
            Marshal.ReleaseComObject(excelApp)
            excelApp = Nothing
            workbook = Nothing
            worksheet = Nothing
            GC.Collect()
        Catch ex As Exception
            MessageBox.Show(ex.Message, StackGuard.cr(-1286664340), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Function LoadDataSetFromTextFile(ByVal filePath As String) As DataSet
        Dim section As Integer
        Try
            Dim result As New DataSet
            Dim lines As String() = Nothing
            Dim firstTable As DataTable = New DataTable(StackGuard.cr(-1286620453))
            result.Tables.Add(firstTable)
            firstTable.Columns.Add(StackGuard.cr(-1286637931))
            firstTable.Columns.Add(StackGuard.cr(-1286661377))
            firstTable.Columns.Add(StackGuard.cr(-1286619203))
            firstTable.Columns.Add(StackGuard.cr(-1286619189))
            firstTable.Columns.Add(StackGuard.cr(-1286657128))
            firstTable.Columns.Add(StackGuard.cr(-1286619954))
            firstTable.Columns.Add(StackGuard.cr(-1286619938))
            firstTable.Columns.Add(StackGuard.cr(-1286619922))
            firstTable.Columns.Add(StackGuard.cr(-1286635891))
            firstTable.Columns.Add(StackGuard.cr(-1286619905))
            firstTable.Columns.Add(StackGuard.cr(-1286620147))
            firstTable.Columns.Add(StackGuard.cr(-1286620133))
            firstTable.Columns.Add(StackGuard.cr(-1286634763))
            firstTable.Columns.Add(StackGuard.cr(-1286634757))
            firstTable.Columns.Add(StackGuard.cr(-1286619176))
            firstTable.Columns.Add(StackGuard.cr(-1286619178))
            firstTable.Columns.Add(StackGuard.cr(-1286619162))
            firstTable.Columns.Add(StackGuard.cr(-1286619147))
            firstTable.Columns.Add(StackGuard.cr(-1286619389))
            firstTable.Columns.Add(StackGuard.cr(-1286619373))
            firstTable.Columns.Add(StackGuard.cr(-1286619355))
            firstTable.Columns.Add(StackGuard.cr(-1286619342))
            firstTable.Columns.Add(StackGuard.cr(-1286657495))
            firstTable.Columns.Add(StackGuard.cr(-1286657501))
            firstTable.Columns.Add(StackGuard.cr(-1286619326))
            firstTable.Columns.Add(StackGuard.cr(-1286619305))
            firstTable.Columns.Add(StackGuard.cr(-1286619270))
            firstTable.Columns.Add(StackGuard.cr(-1286620017))
            firstTable.Columns.Add(StackGuard.cr(-1286634077))
            firstTable.Columns.Add(StackGuard.cr(-1286620014))
            firstTable.Columns.Add(StackGuard.cr(-1286619975))
            firstTable.Columns.Add(StackGuard.cr(-1286628097))
            firstTable.Columns.Add(StackGuard.cr(-1286636029))
            Dim secondTable As DataTable = New DataTable(StackGuard.cr(-1286658391))
            result.Tables.Add(secondTable)
            secondTable.Columns.Add(StackGuard.cr(-1286637931))
            secondTable.Columns.Add(StackGuard.cr(-1286667989))
            secondTable.Columns.Add(StackGuard.cr(-1286620039))
            secondTable.Columns.Add(StackGuard.cr(-1286620042))
            secondTable.Columns.Add(StackGuard.cr(-1286657434))
            secondTable.Columns.Add(StackGuard.cr(-1286619754))
            Dim thirdTable As DataTable = New DataTable(StackGuard.cr(-1286662932))
            result.Tables.Add(thirdTable)
            thirdTable.Columns.Add(StackGuard.cr(-1286662495))
            thirdTable.Columns.Add(StackGuard.cr(-1286662478))
            thirdTable.Columns.Add(StackGuard.cr(-1286619651))
            thirdTable.Columns.Add(StackGuard.cr(-1286662922))
            thirdTable.Columns.Add(StackGuard.cr(-1286663161))
            thirdTable.Columns.Add(StackGuard.cr(-1286663149))
            thirdTable.Columns.Add(StackGuard.cr(-1286663916))
            thirdTable.Columns.Add(StackGuard.cr(-1286663123))
            thirdTable.Columns.Add(StackGuard.cr(-1286667686))
            thirdTable.Columns.Add(StackGuard.cr(-1286667585))
            thirdTable.Columns.Add(StackGuard.cr(-1286628336))
            thirdTable.Columns.Add(StackGuard.cr(-1286661035))
            thirdTable.Columns.Add(StackGuard.cr(-1286668285))
            thirdTable.Columns.Add(StackGuard.cr(-1286619868))
            thirdTable.Columns.Add(StackGuard.cr(-1286628252))
            thirdTable.Columns.Add(StackGuard.cr(-1286628272))
            thirdTable.Columns.Add(StackGuard.cr(-1286662765))
            thirdTable.Columns.Add(StackGuard.cr(-1286663873))
            Dim lineCount As Integer
            Using fileStream As FileStream = New FileStream(filePath, FileMode.Open, FileAccess.Read, FileShare.Read)
                Using reader As StreamReader = New StreamReader(fileStream)
                    'Set the stream position to the beginning of the file.
                    reader.BaseStream.Seek(0, SeekOrigin.Begin)
                    'Read lines from the file until the end of the file is reached.
                    lineCount = 0
                    While reader.Peek() > -1
                        ReDim Preserve lines(lineCount)
                        lines(lineCount) = reader.ReadLine()
                        lineCount = lineCount + 1
                    End While
                End Using
            End Using
            Dim lastIndex As Integer = (lineCount - 1)
            For i As Integer = 0 To lastIndex
                Select Case lines(i)
                    Case StackGuard.cr(-1286620453)
                        section = 1
                    Case StackGuard.cr(-1286658391)
                        section = 2
                    Case StackGuard.cr(-1286662932)
                        section = 3
                    Case String.Empty

                    Case Else
                        Select Case section
                            Case 1
                                Dim fields As String() = lines(i).Split(","c)
                                If (fields(0) = StackGuard.cr(-1286637931)) Then Continue For

                                Dim firstRow As DataRow = firstTable.NewRow()
                                firstRow(StackGuard.cr(-1286637931)) = fields(0)
                                firstRow(StackGuard.cr(-1286661377)) = fields(1)
                                firstRow(StackGuard.cr(-1286619203)) = fields(2)
                                firstRow(StackGuard.cr(-1286619189)) = fields(3)
                                firstRow(StackGuard.cr(-1286657128)) = fields(4)
                                firstRow(StackGuard.cr(-1286619954)) = fields(5)
                                firstRow(StackGuard.cr(-1286619938)) = fields(6)
                                firstRow(StackGuard.cr(-1286619922)) = fields(7)
                                firstRow(StackGuard.cr(-1286635891)) = fields(8)
                                firstRow(StackGuard.cr(-1286619905)) = fields(9)
                                firstRow(StackGuard.cr(-1286620147)) = fields(10)
                                firstRow(StackGuard.cr(-1286620133)) = fields(11)
                                firstRow(StackGuard.cr(-1286634763)) = fields(12)
                                firstRow(StackGuard.cr(-1286634757)) = fields(13)
                                firstRow(StackGuard.cr(-1286619176)) = fields(14)
                                firstRow(StackGuard.cr(-1286619178)) = fields(15)
                                firstRow(StackGuard.cr(-1286619162)) = fields(16)
                                firstRow(StackGuard.cr(-1286619147)) = fields(17)
                                firstRow(StackGuard.cr(-1286619389)) = fields(18)
                                firstRow(StackGuard.cr(-1286619373)) = fields(19)
                                firstRow(StackGuard.cr(-1286619355)) = fields(20)
                                firstRow(StackGuard.cr(-1286619342)) = fields(21)
                                firstRow(StackGuard.cr(-1286657495)) = fields(22)
                                firstRow(StackGuard.cr(-1286657501)) = fields(23)
                                firstRow(StackGuard.cr(-1286619326)) = fields(24)
                                firstRow(StackGuard.cr(-1286619305)) = fields(25)
                                firstRow(StackGuard.cr(-1286619270)) = fields(26)
                                firstRow(StackGuard.cr(-1286620017)) = fields(27)
                                firstRow(StackGuard.cr(-1286634077)) = fields(28)
                                firstRow(StackGuard.cr(-1286620014)) = fields(29)
                                firstRow(StackGuard.cr(-1286619975)) = fields(30)
                                firstRow(StackGuard.cr(-1286628097)) = fields(31)
                                firstRow(StackGuard.cr(-1286636029)) = fields(32)
                                firstTable.Rows.Add(firstRow)
                            Case 2
                                Dim fields As String() = lines(i).Split(","c)
                                If (fields(0) = StackGuard.cr(-1286637931)) Then Continue For

                                Dim secondRow As DataRow = secondTable.NewRow()
                                secondRow(StackGuard.cr(-1286637931)) = fields(0)
                                secondRow(StackGuard.cr(-1286667989)) = fields(1)
                                secondRow(StackGuard.cr(-1286620039)) = fields(2)
                                secondRow(StackGuard.cr(-1286620042)) = fields(3)
                                secondRow(StackGuard.cr(-1286657434)) = fields(4)
                                secondRow(StackGuard.cr(-1286619754)) = fields(5)
                                secondTable.Rows.Add(secondRow)
                            Case 3
                                Dim fields As String() = lines(i).Split(","c)
                                If (fields(0) = StackGuard.cr(-1286661377)) Then Continue For

                                Dim thirdRow As DataRow = thirdTable.NewRow()
                                thirdRow(StackGuard.cr(-1286662495)) = fields(0)
                                thirdRow(StackGuard.cr(-1286662478)) = fields(1)
                                thirdRow(StackGuard.cr(-1286619651)) = fields(2)
                                thirdRow(StackGuard.cr(-1286662922)) = fields(3)
                                thirdRow(StackGuard.cr(-1286663161)) = fields(4)
                                thirdRow(StackGuard.cr(-1286663149)) = fields(5)
                                thirdRow(StackGuard.cr(-1286663916)) = fields(6)
                                thirdRow(StackGuard.cr(-1286663123)) = fields(7)
                                thirdRow(StackGuard.cr(-1286667686)) = fields(8)
                                thirdRow(StackGuard.cr(-1286667585)) = fields(9)
                                thirdRow(StackGuard.cr(-1286628336)) = fields(10)
                                thirdRow(StackGuard.cr(-1286661035)) = fields(11)
                                thirdRow(StackGuard.cr(-1286668285)) = fields(12)
                                thirdRow(StackGuard.cr(-1286619868)) = fields(13)
                                thirdRow(StackGuard.cr(-1286628252)) = fields(14)
                                thirdRow(StackGuard.cr(-1286628272)) = fields(15)
                                thirdRow(StackGuard.cr(-1286662765)) = fields(16)
                                thirdRow(StackGuard.cr(-1286663873)) = fields(17)
                                thirdTable.Rows.Add(thirdRow)
                            Case Else
                                MessageBox.Show(StackGuard.cr(-1286664340) & section, StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                        End Select

                End Select
            Next
            Return result
        Catch ex As COMException
            MessageBox.Show(ex.Message, StackGuard.cr(-1286664340), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function
    Public Function LoadDataSetFromXml(ByVal filePath As String) As DataSet
        Dim node As XmlNode
        Dim firstTable As DataTable
        Dim firstRow As DataRow
        Dim thirdTable As DataTable
        Dim thirdRow As DataRow
        Dim secondTable As DataTable
        Dim secondRow As DataRow
        Dim nodes As XmlNodeList
        Dim result As New DataSet
        firstTable = New DataTable(StackGuard.cr(-1286620453))
        result.Tables.Add(firstTable)
        firstTable.Columns.Add(StackGuard.cr(-1286637931))
        firstTable.Columns.Add(StackGuard.cr(-1286661377))
        firstTable.Columns.Add(StackGuard.cr(-1286619203))
        firstTable.Columns.Add(StackGuard.cr(-1286619189))
        firstTable.Columns.Add(StackGuard.cr(-1286657128))
        firstTable.Columns.Add(StackGuard.cr(-1286619954))
        firstTable.Columns.Add(StackGuard.cr(-1286619938))
        firstTable.Columns.Add(StackGuard.cr(-1286619922))
        firstTable.Columns.Add(StackGuard.cr(-1286635891))
        firstTable.Columns.Add(StackGuard.cr(-1286619905))
        firstTable.Columns.Add(StackGuard.cr(-1286620147))
        firstTable.Columns.Add(StackGuard.cr(-1286620133))
        firstTable.Columns.Add(StackGuard.cr(-1286634763))
        firstTable.Columns.Add(StackGuard.cr(-1286634757))
        firstTable.Columns.Add(StackGuard.cr(-1286619176))
        firstTable.Columns.Add(StackGuard.cr(-1286619178))
        firstTable.Columns.Add(StackGuard.cr(-1286619162))
        firstTable.Columns.Add(StackGuard.cr(-1286619147))
        firstTable.Columns.Add(StackGuard.cr(-1286619389))
        firstTable.Columns.Add(StackGuard.cr(-1286619373))
        firstTable.Columns.Add(StackGuard.cr(-1286619355))
        firstTable.Columns.Add(StackGuard.cr(-1286619342))
        firstTable.Columns.Add(StackGuard.cr(-1286657495))
        firstTable.Columns.Add(StackGuard.cr(-1286657501))
        firstTable.Columns.Add(StackGuard.cr(-1286619326))
        firstTable.Columns.Add(StackGuard.cr(-1286619305))
        firstTable.Columns.Add(StackGuard.cr(-1286619270))
        firstTable.Columns.Add(StackGuard.cr(-1286620017))
        firstTable.Columns.Add(StackGuard.cr(-1286634077))
        firstTable.Columns.Add(StackGuard.cr(-1286620014))
        firstTable.Columns.Add(StackGuard.cr(-1286619975))
        firstTable.Columns.Add(StackGuard.cr(-1286628097))
        firstTable.Columns.Add(StackGuard.cr(-1286636029))
        secondTable = New DataTable(StackGuard.cr(-1286658391))
        result.Tables.Add(secondTable)
        secondTable.Columns.Add(StackGuard.cr(-1286637931))
        secondTable.Columns.Add(StackGuard.cr(-1286667989))
        secondTable.Columns.Add(StackGuard.cr(-1286620039))
        secondTable.Columns.Add(StackGuard.cr(-1286620042))
        secondTable.Columns.Add(StackGuard.cr(-1286657434))
        secondTable.Columns.Add(StackGuard.cr(-1286619754))
        thirdTable = New DataTable(StackGuard.cr(-1286662932))
        result.Tables.Add(thirdTable)
        thirdTable.Columns.Add(StackGuard.cr(-1286662495))
        thirdTable.Columns.Add(StackGuard.cr(-1286662478))
        thirdTable.Columns.Add(StackGuard.cr(-1286619651))
        thirdTable.Columns.Add(StackGuard.cr(-1286662922))
        thirdTable.Columns.Add(StackGuard.cr(-1286663161))
        thirdTable.Columns.Add(StackGuard.cr(-1286663149))
        thirdTable.Columns.Add(StackGuard.cr(-1286663916))
        thirdTable.Columns.Add(StackGuard.cr(-1286663123))
        thirdTable.Columns.Add(StackGuard.cr(-1286667686))
        thirdTable.Columns.Add(StackGuard.cr(-1286667585))
        thirdTable.Columns.Add(StackGuard.cr(-1286628336))
        thirdTable.Columns.Add(StackGuard.cr(-1286661035))
        thirdTable.Columns.Add(StackGuard.cr(-1286668285))
        thirdTable.Columns.Add(StackGuard.cr(-1286619868))
        thirdTable.Columns.Add(StackGuard.cr(-1286628252))
        thirdTable.Columns.Add(StackGuard.cr(-1286628272))
        thirdTable.Columns.Add(StackGuard.cr(-1286662765))
        thirdTable.Columns.Add(StackGuard.cr(-1286663873))
        Dim document As XmlDocument
        Try
            document = New XmlDocument
            document.XmlResolver = Nothing
            document.Load(filePath)
            nodes = document.SelectNodes(StackGuard.cr(-1286671287))
            For Each node In nodes
                firstRow = firstTable.NewRow
                firstRow(StackGuard.cr(-1286637931)) = node.ChildNodes.Item(0).InnerText
                firstRow(StackGuard.cr(-1286661377)) = node.ChildNodes.Item(1).InnerText
                firstRow(StackGuard.cr(-1286619203)) = node.ChildNodes.Item(2).InnerText
                firstRow(StackGuard.cr(-1286619189)) = node.ChildNodes.Item(3).InnerText
                firstRow(StackGuard.cr(-1286657128)) = node.ChildNodes.Item(4).InnerText
                firstRow(StackGuard.cr(-1286619954)) = node.ChildNodes.Item(5).InnerText
                firstRow(StackGuard.cr(-1286619938)) = node.ChildNodes.Item(6).InnerText
                firstRow(StackGuard.cr(-1286619922)) = node.ChildNodes.Item(7).InnerText
                firstRow(StackGuard.cr(-1286635891)) = node.ChildNodes.Item(8).InnerText
                firstRow(StackGuard.cr(-1286619905)) = node.ChildNodes.Item(9).InnerText
                firstRow(StackGuard.cr(-1286620147)) = node.ChildNodes.Item(10).InnerText
                firstRow(StackGuard.cr(-1286620133)) = node.ChildNodes.Item(11).InnerText
                firstRow(StackGuard.cr(-1286634763)) = node.ChildNodes.Item(12).InnerText
                firstRow(StackGuard.cr(-1286634757)) = node.ChildNodes.Item(13).InnerText
                firstRow(StackGuard.cr(-1286619176)) = node.ChildNodes.Item(14).InnerText
                firstRow(StackGuard.cr(-1286619178)) = node.ChildNodes.Item(15).InnerText
                firstRow(StackGuard.cr(-1286619162)) = node.ChildNodes.Item(16).InnerText
                firstRow(StackGuard.cr(-1286619147)) = node.ChildNodes.Item(17).InnerText
                firstRow(StackGuard.cr(-1286619389)) = node.ChildNodes.Item(18).InnerText
                firstRow(StackGuard.cr(-1286619373)) = node.ChildNodes.Item(19).InnerText
                firstRow(StackGuard.cr(-1286619355)) = node.ChildNodes.Item(20).InnerText
                firstRow(StackGuard.cr(-1286619342)) = node.ChildNodes.Item(21).InnerText
                firstRow(StackGuard.cr(-1286657495)) = node.ChildNodes.Item(22).InnerText
                firstRow(StackGuard.cr(-1286657501)) = node.ChildNodes.Item(23).InnerText
                firstRow(StackGuard.cr(-1286619326)) = node.ChildNodes.Item(24).InnerText
                firstRow(StackGuard.cr(-1286619305)) = node.ChildNodes.Item(25).InnerText
                firstRow(StackGuard.cr(-1286619270)) = node.ChildNodes.Item(26).InnerText
                firstRow(StackGuard.cr(-1286620017)) = node.ChildNodes.Item(27).InnerText
                firstRow(StackGuard.cr(-1286634077)) = node.ChildNodes.Item(28).InnerText
                firstRow(StackGuard.cr(-1286620014)) = node.ChildNodes.Item(29).InnerText
                firstRow(StackGuard.cr(-1286619975)) = node.ChildNodes.Item(30).InnerText
                firstRow(StackGuard.cr(-1286628097)) = node.ChildNodes.Item(31).InnerText
                firstRow(StackGuard.cr(-1286636029)) = node.ChildNodes.Item(32).InnerText
                firstTable.Rows.Add(firstRow)
            Next
            nodes = document.SelectNodes(StackGuard.cr(-1286671276))
            For Each node In nodes
                secondRow = secondTable.NewRow
                secondRow(StackGuard.cr(-1286637931)) = node.ChildNodes.Item(0).InnerText
                secondRow(StackGuard.cr(-1286667989)) = node.ChildNodes.Item(1).InnerText
                secondRow(StackGuard.cr(-1286620039)) = node.ChildNodes.Item(2).InnerText
                secondRow(StackGuard.cr(-1286620042)) = node.ChildNodes.Item(3).InnerText
                secondRow(StackGuard.cr(-1286657434)) = node.ChildNodes.Item(4).InnerText
                secondRow(StackGuard.cr(-1286619754)) = node.ChildNodes.Item(5).InnerText
                secondTable.Rows.Add(secondRow)
            Next
            nodes = document.SelectNodes(StackGuard.cr(-1286671243))
            For Each node In nodes
                thirdRow = thirdTable.NewRow
                thirdRow(StackGuard.cr(-1286662495)) = node.ChildNodes.Item(0).InnerText
                thirdRow(StackGuard.cr(-1286662478)) = node.ChildNodes.Item(1).InnerText
                thirdRow(StackGuard.cr(-1286619651)) = node.ChildNodes.Item(2).InnerText
                thirdRow(StackGuard.cr(-1286662922)) = node.ChildNodes.Item(3).InnerText
                thirdRow(StackGuard.cr(-1286663161)) = node.ChildNodes.Item(4).InnerText
                thirdRow(StackGuard.cr(-1286663149)) = node.ChildNodes.Item(5).InnerText
                thirdRow(StackGuard.cr(-1286663916)) = node.ChildNodes.Item(6).InnerText
                thirdRow(StackGuard.cr(-1286663123)) = node.ChildNodes.Item(7).InnerText
                thirdRow(StackGuard.cr(-1286667686)) = node.ChildNodes.Item(8).InnerText
                thirdRow(StackGuard.cr(-1286667585)) = node.ChildNodes.Item(9).InnerText
                thirdRow(StackGuard.cr(-1286628336)) = node.ChildNodes.Item(10).InnerText
                thirdRow(StackGuard.cr(-1286661035)) = node.ChildNodes.Item(11).InnerText
                thirdRow(StackGuard.cr(-1286668285)) = node.ChildNodes.Item(12).InnerText
                thirdRow(StackGuard.cr(-1286619868)) = node.ChildNodes.Item(13).InnerText
                thirdRow(StackGuard.cr(-1286628252)) = node.ChildNodes.Item(14).InnerText
                thirdRow(StackGuard.cr(-1286628272)) = node.ChildNodes.Item(15).InnerText
                thirdRow(StackGuard.cr(-1286662765)) = node.ChildNodes.Item(16).InnerText
                thirdRow(StackGuard.cr(-1286663873)) = node.ChildNodes.Item(17).InnerText
                thirdTable.Rows.Add(thirdRow)
            Next
            Return result
        Catch ex As Exception
            MessageBox.Show(ex.Message, StackGuard.cr(-1286664340), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function
    Public Function LoadDataSetFromWorkbook(ByVal filePath As String) As DataSet
        Try
            Dim excelApp As Object = CreateObject(StackGuard.cr(-1286622863), String.Empty)
            Dim workbook As Object = CallByName(excelApp, StackGuard.cr(-1286621543), CallType.Get)
            CallByName(excelApp, StackGuard.cr(-1286641971), CallType.Let, False)
            workbook = workbook.Open(filePath)
            Dim sheet As Object = CallByName(workbook, StackGuard.cr(-1286671313), CallType.Get, StackGuard.cr(-1286620453))
            Dim result As DataSet = New DataSet
            Dim rowCount As Integer = CInt(CallByName(CallByName(CallByName(sheet, StackGuard.cr(-1286670957), CallType.Get), StackGuard.cr(-1286680861), CallType.Get), StackGuard.cr(-1286636728), CallType.Get))
            If (rowCount > 0) Then
                Dim values As Array = CType(CallByName(CallByName(sheet, StackGuard.cr(-1286670724), CallType.Get, StackGuard.cr(-1286670941), StackGuard.cr(-1286670918) & rowCount.ToString()), StackGuard.cr(-1286659573), CallType.Get), Array)

                Dim firstTable As DataTable = New DataTable(StackGuard.cr(-1286620453))
                result.Tables.Add(firstTable)
                firstTable.Columns.Add(StackGuard.cr(-1286637931))
                firstTable.Columns.Add(StackGuard.cr(-1286661377))
                firstTable.Columns.Add(StackGuard.cr(-1286619203))
                firstTable.Columns.Add(StackGuard.cr(-1286619189))
                firstTable.Columns.Add(StackGuard.cr(-1286657128))
                firstTable.Columns.Add(StackGuard.cr(-1286619954))
                firstTable.Columns.Add(StackGuard.cr(-1286619938))
                firstTable.Columns.Add(StackGuard.cr(-1286619922))
                firstTable.Columns.Add(StackGuard.cr(-1286635891))
                firstTable.Columns.Add(StackGuard.cr(-1286619905))
                firstTable.Columns.Add(StackGuard.cr(-1286620147))
                firstTable.Columns.Add(StackGuard.cr(-1286620133))
                firstTable.Columns.Add(StackGuard.cr(-1286634763))
                firstTable.Columns.Add(StackGuard.cr(-1286634757))
                firstTable.Columns.Add(StackGuard.cr(-1286619176))
                firstTable.Columns.Add(StackGuard.cr(-1286619178))
                firstTable.Columns.Add(StackGuard.cr(-1286619162))
                firstTable.Columns.Add(StackGuard.cr(-1286619147))
                firstTable.Columns.Add(StackGuard.cr(-1286619389))
                firstTable.Columns.Add(StackGuard.cr(-1286619373))
                firstTable.Columns.Add(StackGuard.cr(-1286619355))
                firstTable.Columns.Add(StackGuard.cr(-1286619342))
                firstTable.Columns.Add(StackGuard.cr(-1286657495))
                firstTable.Columns.Add(StackGuard.cr(-1286657501))
                firstTable.Columns.Add(StackGuard.cr(-1286619326))
                firstTable.Columns.Add(StackGuard.cr(-1286619305))
                firstTable.Columns.Add(StackGuard.cr(-1286619270))
                firstTable.Columns.Add(StackGuard.cr(-1286620017))
                firstTable.Columns.Add(StackGuard.cr(-1286634077))
                firstTable.Columns.Add(StackGuard.cr(-1286620014))
                firstTable.Columns.Add(StackGuard.cr(-1286619975))
                firstTable.Columns.Add(StackGuard.cr(-1286628097))
                firstTable.Columns.Add(StackGuard.cr(-1286636029))

                Dim lastRow As Integer = (rowCount - 1)
                For i As Integer = 1 To lastRow
                    If values(i, 1) <> Nothing Then
                        Dim newRow As DataRow = firstTable.NewRow()
                        newRow(StackGuard.cr(-1286637931)) = values(i, 1)
                        newRow(StackGuard.cr(-1286661377)) = values(i, 2)
                        newRow(StackGuard.cr(-1286619203)) = values(i, 3)
                        newRow(StackGuard.cr(-1286619189)) = values(i, 4)
                        newRow(StackGuard.cr(-1286657128)) = values(i, 5)
                        newRow(StackGuard.cr(-1286619954)) = values(i, 6)
                        newRow(StackGuard.cr(-1286619938)) = values(i, 7)
                        newRow(StackGuard.cr(-1286619922)) = values(i, 8)
                        newRow(StackGuard.cr(-1286635891)) = values(i, 9)
                        newRow(StackGuard.cr(-1286619905)) = values(i, 10)
                        newRow(StackGuard.cr(-1286620147)) = values(i, 11)
                        newRow(StackGuard.cr(-1286620133)) = values(i, 12)
                        newRow(StackGuard.cr(-1286634763)) = values(i, 13)
                        newRow(StackGuard.cr(-1286634757)) = values(i, 14)
                        newRow(StackGuard.cr(-1286619176)) = values(i, 15) & String.Empty
                        newRow(StackGuard.cr(-1286619178)) = values(i, 16) & String.Empty
                        newRow(StackGuard.cr(-1286619162)) = values(i, 17) & String.Empty
                        newRow(StackGuard.cr(-1286619147)) = values(i, 18) & String.Empty
                        newRow(StackGuard.cr(-1286619389)) = values(i, 19) & String.Empty
                        newRow(StackGuard.cr(-1286619373)) = values(i, 20) & String.Empty
                        newRow(StackGuard.cr(-1286619355)) = values(i, 21) & String.Empty
                        newRow(StackGuard.cr(-1286619342)) = values(i, 22) & String.Empty
                        newRow(StackGuard.cr(-1286657495)) = values(i, 23) & String.Empty
                        newRow(StackGuard.cr(-1286657501)) = values(i, 24) & String.Empty
                        newRow(StackGuard.cr(-1286619326)) = values(i, 25) & String.Empty
                        newRow(StackGuard.cr(-1286619305)) = values(i, 26) & String.Empty
                        newRow(StackGuard.cr(-1286619270)) = values(i, 27) & String.Empty
                        newRow(StackGuard.cr(-1286620017)) = values(i, 28) & String.Empty
                        newRow(StackGuard.cr(-1286634077)) = values(i, 29) & String.Empty
                        newRow(StackGuard.cr(-1286620014)) = values(i, 30) & String.Empty
                        newRow(StackGuard.cr(-1286619975)) = values(i, 31) & String.Empty
                        newRow(StackGuard.cr(-1286628097)) = values(i, 32)
                        newRow(StackGuard.cr(-1286636029)) = values(i, 33)
                        firstTable.Rows.Add(newRow)
                    End If
                Next
            End If

            sheet = CallByName(workbook, StackGuard.cr(-1286671313), CallType.Get, StackGuard.cr(-1286658391))
            rowCount = CInt(CallByName(CallByName(CallByName(sheet, StackGuard.cr(-1286670957), CallType.Get), StackGuard.cr(-1286680861), CallType.Get), StackGuard.cr(-1286636728), CallType.Get))
            If (rowCount > 0) Then
                Dim values As Array = CType(CallByName(CallByName(sheet, StackGuard.cr(-1286670724), CallType.Get, StackGuard.cr(-1286670941), StackGuard.cr(-1286670923) & rowCount.ToString()), StackGuard.cr(-1286659573), CallType.Get), Array)
                Dim secondTable As DataTable = New DataTable(StackGuard.cr(-1286658391))
                result.Tables.Add(secondTable)
                secondTable.Columns.Add(StackGuard.cr(-1286637931))
                secondTable.Columns.Add(StackGuard.cr(-1286667989))
                secondTable.Columns.Add(StackGuard.cr(-1286620039))
                secondTable.Columns.Add(StackGuard.cr(-1286620042))
                secondTable.Columns.Add(StackGuard.cr(-1286657434))
                secondTable.Columns.Add(StackGuard.cr(-1286619754))

                Dim lastRow As Integer = (rowCount - 1)
                For i As Integer = 1 To lastRow
                    If values(i, 1) <> Nothing Then
                        Dim newRow As DataRow = secondTable.NewRow
                        newRow(StackGuard.cr(-1286637931)) = values(i, 1)
                        newRow(StackGuard.cr(-1286667989)) = values(i, 2)
                        newRow(StackGuard.cr(-1286620039)) = values(i, 3) & String.Empty
                        newRow(StackGuard.cr(-1286620042)) = values(i, 4)
                        newRow(StackGuard.cr(-1286657434)) = values(i, 5)
                        newRow(StackGuard.cr(-1286619754)) = values(i, 6)
                        secondTable.Rows.Add(newRow)
                    End If
                Next
            End If

            sheet = CallByName(workbook, StackGuard.cr(-1286671313), CallType.Get, StackGuard.cr(-1286662932))
            rowCount = CInt(CallByName(CallByName(CallByName(sheet, StackGuard.cr(-1286670957), CallType.Get), StackGuard.cr(-1286680861), CallType.Get), StackGuard.cr(-1286636728), CallType.Get))
            If (rowCount > 0) Then
                Dim values As Array = CType(CallByName(CallByName(sheet, StackGuard.cr(-1286670724), CallType.Get, StackGuard.cr(-1286670941), StackGuard.cr(-1286670899) & rowCount.ToString()), StackGuard.cr(-1286659573), CallType.Get), Array)
                Dim thirdTable As DataTable = New DataTable(StackGuard.cr(-1286662932))
                result.Tables.Add(thirdTable)
                thirdTable.Columns.Add(StackGuard.cr(-1286662495))
                thirdTable.Columns.Add(StackGuard.cr(-1286662478))
                thirdTable.Columns.Add(StackGuard.cr(-1286619651))
                thirdTable.Columns.Add(StackGuard.cr(-1286662922))
                thirdTable.Columns.Add(StackGuard.cr(-1286663161))
                thirdTable.Columns.Add(StackGuard.cr(-1286663149))
                thirdTable.Columns.Add(StackGuard.cr(-1286663916))
                thirdTable.Columns.Add(StackGuard.cr(-1286663123))
                thirdTable.Columns.Add(StackGuard.cr(-1286667686))
                thirdTable.Columns.Add(StackGuard.cr(-1286667585))
                thirdTable.Columns.Add(StackGuard.cr(-1286628336))
                thirdTable.Columns.Add(StackGuard.cr(-1286661035))
                thirdTable.Columns.Add(StackGuard.cr(-1286668285))
                thirdTable.Columns.Add(StackGuard.cr(-1286619868))
                thirdTable.Columns.Add(StackGuard.cr(-1286628252))
                thirdTable.Columns.Add(StackGuard.cr(-1286628272))
                thirdTable.Columns.Add(StackGuard.cr(-1286662765))
                thirdTable.Columns.Add(StackGuard.cr(-1286663873))

                Dim lastRow As Integer = (rowCount - 1)
                For i As Integer = 1 To lastRow
                    If values(i, 1) <> Nothing Then
                        Dim newRow As DataRow = thirdTable.NewRow
                        newRow(StackGuard.cr(-1286662495)) = values(i, 1)
                        newRow(StackGuard.cr(-1286662478)) = values(i, 2)
                        newRow(StackGuard.cr(-1286619651)) = values(i, 3)
                        newRow(StackGuard.cr(-1286662922)) = values(i, 4)
                        newRow(StackGuard.cr(-1286663161)) = values(i, 5)
                        newRow(StackGuard.cr(-1286663149)) = values(i, 6)
                        newRow(StackGuard.cr(-1286663916)) = values(i, 7)
                        newRow(StackGuard.cr(-1286663123)) = values(i, 8) & String.Empty
                        newRow(StackGuard.cr(-1286667686)) = values(i, 9)
                        newRow(StackGuard.cr(-1286667585)) = values(i, 10)
                        newRow(StackGuard.cr(-1286628336)) = values(i, 11)
                        newRow(StackGuard.cr(-1286661035)) = values(i, 12)
                        newRow(StackGuard.cr(-1286668285)) = values(i, 13)
                        newRow(StackGuard.cr(-1286619868)) = values(i, 14)
                        newRow(StackGuard.cr(-1286628252)) = values(i, 15)
                        newRow(StackGuard.cr(-1286628272)) = values(i, 16)
                        newRow(StackGuard.cr(-1286662765)) = values(i, 17)
                        newRow(StackGuard.cr(-1286663873)) = values(i, 18)
                        thirdTable.Rows.Add(newRow)
                    End If
                Next
            End If

            CallByName(workbook, StackGuard.cr(-1286665711), CallType.Method, False)
            CallByName(excelApp, StackGuard.cr(-1286619422), CallType.Method)

            Marshal.ReleaseComObject(sheet)
            Marshal.ReleaseComObject(workbook)
            Marshal.ReleaseComObject(excelApp)

            excelApp = Nothing
            workbook = Nothing
            sheet = Nothing

            GC.Collect()
            Return result
        Catch ex As COMException
            MessageBox.Show(ex.Message, StackGuard.cr(-1286664340), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function
    Public Function LoadImageWithOrientation(ByVal filePath As String) As Image
        'constant value for orientation Exif tag
        Const exifOrientationID As Integer = &H112 '274

        Dim rotation As RotateFlipType = RotateFlipType.RotateNoneFlipNone

        Using img As New Bitmap(filePath)
            Try
                'rotate image if it contains orientation Exif tag
                Dim prop As PropertyItem = img.GetPropertyItem(exifOrientationID)
                If Not prop Is Nothing Then
                    Select Case BitConverter.ToInt16(prop.Value, 0)
                        Case 1
                            rotation = RotateFlipType.RotateNoneFlipNone
                        Case 3
                            rotation = RotateFlipType.Rotate180FlipNone
                        Case 6
                            rotation = RotateFlipType.Rotate90FlipNone
                        Case 8
                            rotation = RotateFlipType.Rotate270FlipNone
                    End Select
                End If
            Catch ex As ArgumentException
            End Try

            If rotation <> RotateFlipType.RotateNoneFlipNone Then
                img.RotateFlip(rotation)
            End If
            Return CType(img.Clone(), Image)
        End Using
    End Function
    Friend Function GetLicenseLevel() As Integer
        Dim level As Integer = 0
        UserName = SettingsAccess.Settings.UserName
        If UserName = String.Empty Then
            Return 0
        End If

        Dim firstKey As String = EncryptText(StackGuard.cr(-1286727555) & UserName).TrimEnd("="c)
        Dim secondKey As String = EncryptText(StackGuard.cr(-1286727564) & UserName).TrimEnd("="c)
        Dim thirdKey As String = EncryptText(StackGuard.cr(-1286727281) & UserName).TrimEnd("="c)
        For Each license As String In SettingsAccess.Settings.UserLicenses
            license.TrimEnd("="c)
            If firstKey = license Then
                If level < 1 Then level = 1
            End If

            If secondKey = license Then
                If level < 2 Then level = 2
            End If

            If thirdKey = license Then Return 3
        Next
        Return level
    End Function
    Private Function EncryptBytes(ByVal input As Byte()) As Byte()
        Dim offset As Long = 0

        'Make the return value
        Dim output(1024) As Byte
        'the length of the provided array of bytes

        Dim inputLength As Integer = input.Length

        'set this to 0 in the event of stray characters
        tripleDes.Padding = PaddingMode.Zeros

        Dim transform As ICryptoTransform = tripleDes.CreateEncryptor

        'byte block length
        Dim blockSize As Integer = transform.InputBlockSize
        ' = 64/8 = 8

        Try
            If transform.CanTransformMultipleBlocks Then
                Dim written As Short = 0
                While (inputLength - offset) > blockSize
                    written = CShort(transform.TransformBlock(input, CInt(offset), blockSize, output, CInt(offset)))
                    offset += written
                End While

                'write the last incomplete block
                Dim finalBlock() As Byte = transform.TransformFinalBlock(input, CInt(offset), CInt(inputLength - offset))
                finalBlock.CopyTo(output, offset)

                'return the whole array
                ReDim Preserve output(CInt((offset + finalBlock.Length) - 1))
            End If
        Catch
        End Try

        'If the current CryptoAPITransform can be reused with calling
        ' Dispose first
        If Not transform.CanReuseTransform Then
            transform.Dispose()
        End If
        Return output
    End Function
    Friend Function EncryptText(ByVal text As String) As String
        'set the key for 3DES
        tripleDes.Key = Convert.FromBase64String(StackGuard.cr(-1286670908))
        'set the initialization vector
        tripleDes.IV = Convert.FromBase64String(StackGuard.cr(-1286670851))
        'encrypt and convert to base64 string
        Return Convert.ToBase64String(EncryptBytes(System.Text.Encoding.ASCII.GetBytes(text)))
    End Function
    Public Sub SaveUserName(ByVal name As String)
        SettingsAccess.Settings.UserName = name.Trim
        SettingsAccess.Settings.Save()
    End Sub
    Public Function CompressBytes(ByVal data As Byte()) As Byte()
        Try
            Using memory As New MemoryStream()
                Using zip As New GZipStream(memory, CompressionMode.Compress, True)
                    zip.Write(data, 0, data.Length)
                End Using

                memory.Position = 0
                Dim buffer() As Byte = New Byte(CType(memory.Length, Int32)) {}
                memory.Read(buffer, 0, buffer.Length)
                Return buffer
            End Using
        Catch
            Return Nothing
        End Try
    End Function
    Public Function DecompressBytes(ByVal data As Byte()) As Byte()
        Try
            Using memory As New MemoryStream(data)
                Using zip As New GZipStream(memory, CompressionMode.Decompress)
                    'read the stored original length
                    Dim lengthBytes(3) As Byte
                    memory.Position = (memory.Length - 5)
                    memory.Read(lengthBytes, 0, 4)

                    Dim originalLength As Integer = BitConverter.ToInt32(lengthBytes, 0)
                    memory.Position = 0
                    Dim buffer(originalLength - 1) As Byte
                    zip.Read(buffer, 0, originalLength)
                    Return buffer
                End Using
            End Using
        Catch
            Return Nothing
        End Try
    End Function
    Public Sub UseInvariantCulture()
        SavedCulture = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo(StackGuard.cr(-1286671090))
    End Sub
    Public Sub RestoreCulture()
        Thread.CurrentThread.CurrentCulture = SavedCulture
    End Sub
    Public Function IsNetworkAvailable() As Boolean
        Try
            Return Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
        Catch
            Return False
        End Try
    End Function
    Public Sub SetControlsEnabled(ByVal enabled As Boolean, ByVal ParamArray controls As Control())
        For Each ctrl As Control In controls
            ctrl.Enabled = enabled
        Next
    End Sub
    Public Sub SetControlsVisible(ByVal visible As Boolean, ByVal ParamArray controls As Control())
        For Each ctrl As Control In controls
            ctrl.Visible = visible
        Next
    End Sub
    ' ADO and ADOX objects are created by name from the data library.
    Public ReadOnly Property ComActivator() As Assembly
        Get
            Return HostAssembly
        End Get
    End Property
    ' The first date that a printout covers, as the print setup saved it.
    Public ReadOnly Property FilterValue() As Date
        Get
            Return SettingsAccess.Settings.PfromDate
        End Get
    End Property
End Module
