Option Strict On
Option Explicit On

' The strongly typed string resources. They are read through ResourceAccessor, whose resource
' file (Resources.resx) holds them.
Namespace My.Resources

    '''<summary>
    '''  The program's own strings.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        Friend ReadOnly Property PrintText() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("PrintText", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property msgProjectExpired() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("msgProjectExpired", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property msgProjectExpiresIn10days() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("msgProjectExpiresIn10days", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property strPropertiesSettingsKey() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("strPropertiesSettingsKey", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property strFlownLegsKey() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("strFlownLegsKey", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property strAutomaticFlyoverKey() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("strAutomaticFlyoverKey", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property strShortDate() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("strShortDate", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property strTodayKey() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("strTodayKey", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property strYesterdayKey() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("strYesterdayKey", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property strDaysAgoKey() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("strDaysAgoKey", ResourceAccessor.GetCulture())
            End Get
        End Property
    End Module

    '''<summary>
    '''  Texts of the date format dialog.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Texts
        Friend ReadOnly Property custom() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("custom", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property InvalidFormat() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("InvalidFormat", ResourceAccessor.GetCulture())
            End Get
        End Property
    End Module

    '''<summary>
    '''  Help keywords of the record screens.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module ManageRecord
        Friend ReadOnly Property Help_ModifDate_Ala32Button() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_Ala32Button", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_ApplyAll() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_ApplyAll", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_ArrivalTime() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_ArrivalTime", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_ArrivDate() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_ArrivDate", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_ATCVText() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_ATCVText", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_ChangeDate() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_ChangeDate", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_ChangeDateTex() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_ChangeDateTex", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_ChangeDestination() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_ChangeDestination", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_ChangeFrom() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_ChangeFrom", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_ChangeTo() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_ChangeTo", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_date() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_date", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_DirectTo() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_DirectTo", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_From() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_From", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_GroupeNvg() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_GroupeNvg", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_GroupeNvgBase() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_GroupeNvgBase", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_GroupeNvgH2() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_GroupeNvgH2", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_GroupeNvgH3() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_GroupeNvgH3", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_GroupeNvgNumb() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_GroupeNvgNumb", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_GroupePln() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_GroupePln", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_GroupeVn() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_GroupeVn", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_GrTextBox() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_GrTextBox", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_HomeBase2() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_HomeBase2", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_ICOM12() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_ICOM12", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_MachButton() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_MachButton", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_MissionN() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_MissionN", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_MyFlightButton() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_MyFlightButton", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_MyFlightTextBox() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_MyFlightTextBox", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_Pln() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_Pln", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_Queep() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_Queep", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_Real() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_Real", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_SetAux() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_SetAux", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_SetMain() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_SetMain", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_Tel() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_Tel", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_TelTextBox() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_TelTextBox", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_TimeBorder() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_TimeBorder", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_ModifDate_To() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_ModifDate_To", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_NVGLogModifDate_Hours() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_NVGLogModifDate_Hours", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_NVGLogModifDate_NVGLogDestination() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_NVGLogModifDate_NVGLogDestination", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_NVGLogModifDate_NVGLogNu() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_NVGLogModifDate_NVGLogNu", ResourceAccessor.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Help_NVGLogModifDate_NVGLogNumbButt() As String
            Get
                Return ResourceAccessor.GetResourceManager().GetString("Help_NVGLogModifDate_NVGLogNumbButt", ResourceAccessor.GetCulture())
            End Get
        End Property
    End Module
End Namespace
