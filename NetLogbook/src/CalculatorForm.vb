' Runs a four-function calculator with memory and trig keys, in which every key's text selects its
' action in one shared handler. Typed digits accumulate in _DisplayText and are parsed into
' CurrentValue. An operator moves CurrentValue into SavedValue and records _PendingOperator, and
' Calculate later combines the two. Pending records what the last input was, so a digit after an
' operator or function starts a fresh number. _Previous marks an operator that still awaits its
' second operand, and the memory value survives Clear.
Partial Public NotInheritable Class CalculatorForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' CurrentValue is the number on display; SavedValue is the left operand held for the pending
    ''' operator.
    ''' </summary>
    Private CurrentValue, SavedValue As Double
    ''' <summary>
    ''' Holds 0 or 1: it becomes 1 once a point is typed, so a second '.' in the same number is
    ''' ignored.
    ''' </summary>
    Private DecimalPlace As Integer
    Private Pending As InputState
    Private _PendingOperator As String
    Private _DisplayText As String
    Private ReadOnly _Key As String
    ''' <summary>
    ''' True from an operator key until Calculate consumes it, which stops = and chained operators
    ''' from applying an operator twice.
    ''' </summary>
    Private _Previous As Boolean = False
    Private _MemoryValue As Double
    Private _Counter As Long
    Private _HypMode As Boolean = False
    Private HelpProvider1 As System.Windows.Forms.HelpProvider
    Private ReadOnly components As System.ComponentModel.Container
    Private Button1 As System.Windows.Forms.Button
    Private Button2 As System.Windows.Forms.Button
    Private Button3 As System.Windows.Forms.Button
    Private Button4 As System.Windows.Forms.Button
    Private Button5 As System.Windows.Forms.Button
    Private Button6 As System.Windows.Forms.Button
    Private Button7 As System.Windows.Forms.Button
    Private Button8 As System.Windows.Forms.Button
    Private Button9 As System.Windows.Forms.Button
    Private Button10 As System.Windows.Forms.Button
    Private Button11 As System.Windows.Forms.Button
    Private Button12 As System.Windows.Forms.Button
    Private Button13 As System.Windows.Forms.Button
    Private Button14 As System.Windows.Forms.Button
    Private Button15 As System.Windows.Forms.Button
    Private Button16 As System.Windows.Forms.Button
    Private Button17 As System.Windows.Forms.Button
    Private Button18 As System.Windows.Forms.Button
    Private Button19 As System.Windows.Forms.Button
    Private TextBox1 As System.Windows.Forms.TextBox
    Private Button20 As System.Windows.Forms.Button
    Private Button21 As System.Windows.Forms.Button
    Private Button22 As System.Windows.Forms.Button
    Private Button23 As System.Windows.Forms.Button
    Private Button24 As System.Windows.Forms.Button
    Private Button25 As System.Windows.Forms.Button
    Private Button26 As System.Windows.Forms.Button
    Private Button27 As System.Windows.Forms.Button
    Private Button28 As System.Windows.Forms.Button
    Private Button29 As System.Windows.Forms.Button
    Private Button30 As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Must follow InitializeComponent, because ShowValue writes to TextBox1.
        InitCalc()

        _Key = StackGuard.GetString(-1286644727)
    End Sub


    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)

    End Sub


    ''' <summary>
    ''' Starts from a cleared display: no value, no pending operator, memory kept.
    ''' </summary>
    Private Sub InitCalc()
        CurrentValue = 0
        SavedValue = 0
        DecimalPlace = 0
        _PendingOperator = String.Empty
        _Previous = False
        Pending = InputState.None
        ShowValue()
    End Sub

    Private Sub ShowValue()
        ' Invariant culture keeps '.' as the separator, matching the parsing of typed digits.
        _DisplayText = CurrentValue.ToString(Globalization.CultureInfo.InvariantCulture)
        TextBox1.Text = _DisplayText
    End Sub

    ''' <summary>
    ''' Applies the pending operator to the saved value and the current one: 8, -, 3 gives 5.
    ''' </summary>
    Private Sub Calculate()
        ' With no pending operator, which is the empty string, no case matches and the value is
        ' shown unchanged.
        Select Case _PendingOperator
            Case "+" : CurrentValue = SavedValue + CurrentValue
            Case "-" : CurrentValue = SavedValue - CurrentValue
            Case "*" : CurrentValue = SavedValue * CurrentValue
            ' Double division by zero gives Infinity or NaN instead of an exception, so 5 / 0
            ' displays Infinity.
            Case "/" : CurrentValue = SavedValue / CurrentValue
        End Select
        _Previous = False
        ShowValue()
    End Sub

    ''' <summary>
    ''' One handler for every key; the key's text says what it does. Digits build the number
    ''' while Pending is Nums, and start a new one after any other input.
    ''' </summary>
    Private Sub CalcButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim key As String = CType(sender, Button).Text
        Select Case key
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "."
                ' Any state but Nums means the last input was not a digit, so a new number starts
                ' from "0": after 2 +, typing 7 shows 7, not 27.
                If Pending <> InputState.Nums Then
                    _DisplayText = "0"
                    DecimalPlace = 0
                End If
                If key = "." Then
                    If DecimalPlace = 0 Then _DisplayText &= key
                    DecimalPlace = 1
                ElseIf _DisplayText = "0" Then
                    _DisplayText = key
                Else
                    _DisplayText &= key
                End If
                ' Re-parsing the whole text keeps CurrentValue in step with the display; "3."
                ' parses as 3.
                CurrentValue = Double.Parse(_DisplayText, Globalization.CultureInfo.InvariantCulture)
                TextBox1.Text = _DisplayText
                Pending = InputState.Nums
            Case "+", "-", "*", "/"
                ' A second operator after a new number first finishes the pending sum: 2 + 3 * gives 5.
                If _Previous AndAlso Pending = InputState.Nums Then Calculate()
                ' Two operators in a row only replace the pending operator, because Pending is
                ' then Operator and no calculation runs.
                SavedValue = CurrentValue
                _PendingOperator = key
                _Previous = True
                Pending = InputState.Operator
            Case "="
                ' A second = does nothing because Calculate cleared _Previous, so 2 + 3 = = stays
                ' at 5.
                If _Previous Then Calculate()
                Pending = InputState.Operand
            Case "C"
                InitCalc()
                Pending = InputState.Cancel
            Case "CE"
                CurrentValue = 0
                ShowValue()
                Pending = InputState.CE
            Case "+/-"
                CurrentValue = -CurrentValue
                ShowValue()
            Case "MC" : _MemoryValue = 0
            Case "MS" : _MemoryValue = CurrentValue
            Case "M+" : _MemoryValue += CurrentValue
            Case "Hyp" : _HypMode = Not _HypMode
            Case Else
                ' Functions of the shown value; angles are in degrees, Hyp takes the hyperbolic one once.
                Dim angle As Double = CurrentValue * Math.PI / 180
                Select Case key
                    Case "MR" : CurrentValue = _MemoryValue
                    Case "sqrt" : CurrentValue = Math.Sqrt(CurrentValue)
                    Case "1/x" : CurrentValue = 1 / CurrentValue
                    Case "x^2" : CurrentValue = CurrentValue * CurrentValue
                    Case "sin" : CurrentValue = If(_HypMode, Math.Sinh(CurrentValue), Math.Sin(angle))
                    Case "cos" : CurrentValue = If(_HypMode, Math.Cosh(CurrentValue), Math.Cos(angle))
                    Case "tan" : CurrentValue = If(_HypMode, Math.Tanh(CurrentValue), Math.Tan(angle))
                End Select
                ' Hyp applies to one trig key only, and other functions leave it set.
                If key = "sin" OrElse key = "cos" OrElse key = "tan" Then _HypMode = False
                ShowValue()
                ' Operand state makes the next digit replace the result instead of appending to
                ' it.
                Pending = InputState.Operand
        End Select
    End Sub

    ''' <summary>
    ''' Only Nums is compared in the handler; the other values record what the last input was, so
    ''' any following digit starts a new number.
    ''' </summary>
    Private Enum InputState As Integer
        None = 0
        Nums = 1
        Operand = 2
        [Operator] = 3
        CE = 4
        Cancel = 5
    End Enum


End Class
