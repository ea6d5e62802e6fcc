' Declares the state of a Windows Forms window: the labels, buttons, text boxes, date pickers,
' time boxes and combo boxes it shows, plus data sets, autocomplete collections, late-bound helper
' objects and background workers. Every control and worker field is WithEvents, so handlers
' declared with Handles clauses attach as soon as an instance is assigned to the field. The
' constructor builds the form through InitializeComponent. Dispose releases the component
' container only on an explicit dispose, then always passes control to the base form.
Imports System.Resources
Imports System.Threading
Imports System.Data
Imports System.ComponentModel
Imports System.Math
Imports TimeBox.TimeBox
Imports WildCombo

Partial Public NotInheritable Class TimeEntryForm

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' One declaration with As New gives each of the four names its own DataSet, so they are
    ''' separate objects. ReadOnly fixes the references, but tables and rows inside each set can
    ''' still change.
    ''' </summary>
    ReadOnly _placeData, _orderData, _detailData, _autoCompleteData As New DataSet
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents TimeLabel As System.Windows.Forms.Label
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Unlike the four sets above, this one is reassignable and starts as Nothing, so any reader
    ''' must allow for Nothing until something assigns it.
    ''' </summary>
    Private _bookingData As DataSet

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents StartLabel As System.Windows.Forms.Label
    Friend WithEvents EndLabel As System.Windows.Forms.Label
    Friend WithEvents ShiftLabel As System.Windows.Forms.Label
    Friend WithEvents BreakLabel As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents StartTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EndTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents EmployeeLabel As System.Windows.Forms.Label
    Friend WithEvents ProjectLabel As System.Windows.Forms.Label
    Friend WithEvents TaskLabel As System.Windows.Forms.Label
    Friend WithEvents CostCodeLabel As System.Windows.Forms.Label
    Friend WithEvents CommentLabel As System.Windows.Forms.Label
    Friend WithEvents HoursLabel As System.Windows.Forms.Label
    Friend WithEvents OvertimeLabel As System.Windows.Forms.Label
    Friend WithEvents EntryPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents CopyButton As System.Windows.Forms.Button
    Friend WithEvents PreviousButton As System.Windows.Forms.Button
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents ReferenceBox As System.Windows.Forms.TextBox
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents ApproveButton As System.Windows.Forms.Button
    Friend WithEvents RejectButton As System.Windows.Forms.Button
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents UndoButton As System.Windows.Forms.Button
    Friend WithEvents RedoButton As System.Windows.Forms.Button
    Friend WithEvents CommentBox As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents RatingLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents SummaryLabel As System.Windows.Forms.Label
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeBox As System.Windows.Forms.TextBox
    Friend WithEvents IdBox As System.Windows.Forms.TextBox
    Friend WithEvents NightBox As System.Windows.Forms.TextBox
    Friend WithEvents NightLabel As System.Windows.Forms.Label
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents HomeBaseComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TimesPanel As System.Windows.Forms.Panel
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents HomeBaseLabel As System.Windows.Forms.Label
    Friend WithEvents ColumnLabel1 As System.Windows.Forms.Label
    Friend WithEvents TimeRowButton0 As System.Windows.Forms.Button
    Friend WithEvents TimeRowButton1 As System.Windows.Forms.Button
    Friend WithEvents TimeRowButton2 As System.Windows.Forms.Button
    Friend WithEvents TimeRowButton3 As System.Windows.Forms.Button
    Friend WithEvents HelpToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PlaneToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ColumnLabel2 As System.Windows.Forms.Label
    Friend WithEvents TimeRowButton4 As System.Windows.Forms.Button
    Friend WithEvents ArrivalDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ArrivalTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents FormHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents BeginFlightTimeBox As TimeBox.TimeBox
    Friend WithEvents DepartureBlockTimeBox As TimeBox.TimeBox
    Friend WithEvents ToFlightTimeBox As TimeBox.TimeBox
    Friend WithEvents ToV6TimeBox As TimeBox.TimeBox
    Friend WithEvents ToV8TimeBox As TimeBox.TimeBox
    Friend WithEvents PreFlightTimeBox As TimeBox.TimeBox
    Friend WithEvents CrewTimeBox As TimeBox.TimeBox
    Friend WithEvents EndFlightTimeBox As TimeBox.TimeBox
    Friend WithEvents ArrivalBlockTimeBox As TimeBox.TimeBox
    Friend WithEvents PostFlightTimeBox As TimeBox.TimeBox
    Friend WithEvents NightTimeBox1 As TimeBox.TimeBox
    Friend WithEvents NightTimeBox2 As TimeBox.TimeBox
    Friend WithEvents NightTimeBox3 As TimeBox.TimeBox
    Friend WithEvents BaseComboBox As WildCombo.EasyCompletionComboBox
    ''' <summary>
    ''' These four strings start as Nothing rather than holding text, so string members called on
    ''' them fail until they are assigned.
    ''' </summary>
    Private _entryCode, _entryName, _entryNote, _entryDetail As String
    ''' <summary>
    ''' Long gives the running total a 64-bit range, and it starts at zero.
    ''' </summary>
    Private _currentTotal As Long
    Private _modelDescription As String
    ''' <summary>
    ''' ReadOnly keeps the same collection instance for the form's lifetime. Suggestions can be
    ''' added or cleared, but the field can't be replaced, so anything handed this collection keeps
    ''' seeing the same instance.
    ''' </summary>
    ReadOnly _projectSuggestions As New AutoCompleteStringCollection
    ReadOnly _taskSuggestions As New AutoCompleteStringCollection
    ReadOnly _pendingEntries As New List(Of String)()
    ''' <summary>
    ''' Declared As Object, these fields can hold a value of any type, and member calls made on them
    ''' are resolved only at run time.
    ''' </summary>
    Private _autoCompleteCommand, _autoCompleteAdapter, _adapter, _commandObject, _reportObject, _command, _dataAdapter, _parameterValue, _parameterFormatter, _equipmentCommand, _equipmentAdapter As Object
    ''' <summary>
    ''' As New creates a separate BackgroundWorker for each name when the form is constructed.
    ''' Because the fields are WithEvents, their DoWork and completion handlers attach at that
    ''' moment.
    ''' </summary>
    Friend WithEvents LoadWorker, SaveWorker, RefreshWorker As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Starts True, so the form counts as loading from construction until code sets this to False.
    ''' </summary>
    Private _isLoading As Boolean = True
    ''' <summary>
    ''' Unlike _pendingEntries, this list starts as Nothing and must be assigned before it is used.
    ''' </summary>
    Private _itemList As List(Of String)
    Private _pendingSearchText As String
    Private _firstComboActive As Boolean

    ''' <summary>
    ''' Until InitializeComponent assigns them, the control fields above are Nothing. Assigning each
    ''' WithEvents field attaches its Handles-clause handlers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When disposing is True, the call came from an explicit Dispose, and the managed container is
    ''' released. When it is False, the call came from finalization, and other managed objects are
    ''' left alone.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (_components Is Nothing) Then
                _components.Dispose()
            End If
        End If
        ' The base form is always called, whatever the value of disposing, so it can release its
        ' own window resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
