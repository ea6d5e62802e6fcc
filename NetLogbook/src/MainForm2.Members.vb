Imports System.Drawing.Printing

' The fields, texts and joins that MainForm2's code uses and no part of it declared.
Partial Public NotInheritable Class MainForm2
    Inherits System.Windows.Forms.Form

    ' Print state: PrintReportPages (MainForm2.BeginPrint.vb) fills it, PrintPageContent (MainForm2.PrintPage.vb) reads it page by page.
    Private _printCoverPage, _printProfilePages, _printTotalsPages, _printRemindersPages, _printAircraftTotalsPages As Boolean
    Private _printLocationPages, _printCodePages, _printFlights, _printBackCover As Boolean
    Private _invertColors, _printerPause, _canDuplex, _insertBlankPage As Boolean
    Private _previousCount, _totalsPage, _totalsPageCount, _expiryCount, _remindersPage, _expiryPages As Integer
    Private _summaryCount, _aircraftTotalsPage, _summaryPages, _airportCount, _locationPage, _airportPages As Integer
    Private _aircraftCount, _codePage, _aircraftPages, _logbookRow, _pageCounter As Integer
    Private _firstListPage, _secondListPage, _firstListRow, _secondListRow As Integer
    Private _pageTotals(), _runningTotals() As Double
    Private ReadOnly _profileData, _catalogData, _detailData, _totalsData, _flightsData As New DataSet
    Private ReadOnly _aircraftData, _summaryData, _airportsData, _printingData As New DataSet
    Private _textBrush, _lightBandBrush, _darkBandBrush As Brush
    Private _borderPen As Pen
    Private _textFont, _valueFont As Font
    Private _accentColor As Color
    Private _signatureImage As Image
    Private _coverImage, _profileImage As Bitmap
    Private _pageMargins As Margins
    Private _printCommand As Object

    ' The command that the adapter FlightsAdapter fills _flightsData from (OnMainFormLoad wires FlightsAdapter to G).
    Private ReadOnly Property _workCommand As Object
        Get
            Return LoadedInstanceG
        End Get
    End Property

    ' The menu item whose Click applies the update scripts (RefreshButtonClick, joined by SetActiveMenuItem).
    Private Property btnUpdtFiles As ToolStripMenuItem
        Get
            Return _activeMenuItem
        End Get
        Set(value As ToolStripMenuItem)
            SetActiveMenuItem(value)
        End Set
    End Property

    ' Titles the openers look for among the open child windows: the caption each window gives itself.
    Private Const DataExportTitle As String = "Import / Export"
    Private Const NewDatabaseTitle As String = "New Database"
    Private Const DetailTitle As String = "Details"
    Private Const DateReportTitle As String = "Flown Legs"
    Private Const RecordsTitle As String = "Records"
    Private Const OptionsTitle As String = "GeneralSettingsDialog"
    Private Const ImportTitle As String = "Import"
    Private Const ActivationTitle As String = "Activation"
    Private Const MainWindowTitle As String = "Logbook"

    ' Update check: the version file and download page are looked for on this machine.
    Private Const UpdateCaption As String = "Updates"
    Private Const UpdateScriptsUrl As String = "http://localhost/TS/"
    Private Function UpdateVersionUrl() As String
        Return "http://localhost/version.txt"
    End Function
    Private Function DownloadPageUrl() As String
        Return "http://localhost/"
    End Function
    Private Function UpdateAvailablePrompt() As String
        Return "A new version is available. Open the download page?"
    End Function

    Private Function LicenseMissingText() As String
        Return "This copy is not registered."
    End Function
    Private Const LicenseMissingHint As String = "Enter your licence code to go on."

    ' The data library that OnMainFormLoad loads, and how its load errors are told apart.
    Private Const DataLibraryFileName As String = "DataHost.dll"
    Private Const DataLibraryDialogTitle As String = "Locate the data library"
    Private Const DataLibraryFilter As String = "Data library (*.dll)|*.dll"
    Private Const LoadErrorMarker As String = "Could not load"
    Private Const LoadErrorText As String = "The data library could not be loaded."
    Private Const LoadErrorHint As String = "Check the data library setting and start again."
    Private Const LoadErrorCaption As String = "Data library"

    Private Const OpenBookTitle As String = "Open a logbook"
    Private Const OpenBookFilter As String = "Logbook (*.ldb)|*.ldb|Backup (*.sce)|*.sce|All files (*.*)|*.*"

    ' The three data files LocateDataFiles looks for, and the connections it makes to them.
    Private Const AirfieldsFileName As String = "Airfields.sdf"
    Private Const AirfieldsDialogTitle As String = "Locate the airfields file"
    Private Const AirfieldsFilter As String = "Airfields (*.sdf)|*.sdf"
    Private Const StylesFileName As String = "Styles.sdf"
    Private Const StylesDialogTitle As String = "Locate the styles file"
    Private Const StylesFilter As String = "Styles (*.sdf)|*.sdf"
    Private Const FdpTablesFileName As String = "FdpTables.sdf"
    Private Const FdpTablesDialogTitle As String = "Locate the FDP tables file"
    Private Const FdpTablesFilter As String = "FDP tables (*.sdf)|*.sdf"
    Private Const TableObjectTypeName As String = "System.Data.SqlServerCe.SqlCeConnection"
    Private Const ConnectionPropertyName As String = "ConnectionString"
    Private Const ConnectionPrefix As String = "Data Source="
    Private Const AirfieldsConnectionSuffix As String = ";"
    Private Const StylesConnectionSuffix As String = ";"
    Private Const FdpTablesConnectionSuffix As String = ";"

End Class
