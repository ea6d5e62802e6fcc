Partial Public NotInheritable Class CalculatorForm
    Inherits System.Windows.Forms.Form


    Private CurrentValue, SavedValue As Double
    Private DecimalPlace As Integer
    ''' <summary>
    ''' Pending holds the InputState of the last input, which decides how the next key press is
    ''' handled.
    ''' </summary>
    Private Pending As InputState
    Private _PendingOperator As String
    Private _DisplayText As String
    Private ReadOnly _Key As String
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

        InitCalc()

        ' _Key is ReadOnly, so it can only be assigned in New; it is set after InitCalc has run.
        _Key = StackGuard.GetString(-1286644727)
    End Sub


    ''' <summary>
    ''' The component container is released only when disposing is True, and the base Dispose always
    ''' runs last.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)

    End Sub


    ''' <summary>
    ''' The values are fixed integers, so any code that stores or compares the numbers keeps working
    ''' when members are reordered.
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
