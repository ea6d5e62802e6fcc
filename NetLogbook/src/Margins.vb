Imports System.Drawing.Printing 'Required for the Margins classes
Imports System.Runtime.InteropServices 'Required for DLL calls

Public Module PrinterMargins

    Private BackupMargins As System.Drawing.Printing.Margins 'Backup of margins when reset
    Private LeftMinimumMargin As Double 'Left Minimum Margin in HundredInches
    Private TopMinimumMargin As Double 'Top Minimum Margin in HundredInches
    Private HorizontalResolution As Double 'Horizontal printer resolution
    Private VerticalResolution As Double 'Vertical printer resolution
    Private HorizontalSize As Double 'Horizontal size of the page in inches
    Private VerticalSize As Double 'Vertical size of the page in inches
    Private TopFixedMargin As Double 'Top margin fixed with minimum printer margins
    Private LeftFixedMargin As Double 'Left margin fixed with minimum printer margins
    Private FixedMargins As System.Drawing.Printing.Margins


    'GetDeviceCaps, flags for the values we're going to receive

    Friend Const PHYSICALOFFSETX As Integer = 112 'Left Margin
    Friend Const PHYSICALOFFSETY As Integer = 113 'Top Margin
    Friend Const HORZSIZE As Integer = 4 'HorizontalSize of the page im millimeters
    Friend Const VERTSIZE As Integer = 6 'VerticalSize of the page im millimeters
    Friend Const HORZRES As Integer = 8 'Horizontal Resolution
    Friend Const VERTRES As Integer = 10 'Vertical Resolution

    ' The GetDeviceCaps function procedure
    Private Declare Function GetDeviceCaps Lib "gdi32" ( _
    ByVal hdc As Integer,
    ByVal nIndex As Integer) As Integer

    ''' <summary>
    ''' This overload takes the device context from the Graphics and delegates. It returns False on
    ''' failure.
    ''' </summary>
    Public Function FixMargins(ByRef BrokenMargins As System.Drawing.Printing.Margins, ByVal PrintPageGraphics As Graphics) As Boolean

        Dim PrintPageHandle As IntPtr = IntPtr.Zero
        Try
            PrintPageHandle = PrintPageGraphics.GetHdc 'Take the handle of device context
            If FixMargins(BrokenMargins, PrintPageHandle) = False Then Return False
            Return True
        Catch ex As Exception
            ' This restores the margins saved by the IntPtr overload.
            BrokenMargins = BackupMargins
            Return False
        Finally
            If PrintPageHandle <> IntPtr.Zero Then PrintPageGraphics.ReleaseHdc(PrintPageHandle)
        End Try

    End Function

    Public Function FixMargins(ByRef BrokenMargins As System.Drawing.Printing.Margins, ByVal hDC As System.IntPtr) As Boolean

        Try
            ' The backup is taken before anything changes, so the Catch block can hand the caller
            ' its original margins.
            BackupMargins = BrokenMargins 'Make a backup of the original margins in case of an exception

            ' These offsets come back in device dots, not inches. They are converted to hundredths
            ' of an inch below.
            LeftMinimumMargin = CDbl(Math.Round(GetDeviceCaps(hDC.ToInt32, PHYSICALOFFSETX))) 'Minimum Printer page left margin
            TopMinimumMargin = CDbl(Math.Round(GetDeviceCaps(hDC.ToInt32, PHYSICALOFFSETY))) 'Minimum Printer page top margin
            VerticalResolution = GetDeviceCaps(hDC.ToInt32, VERTRES) 'Printer vertical resolution
            HorizontalResolution = GetDeviceCaps(hDC.ToInt32, HORZRES) 'Printer horizontal resolution
            VerticalSize = GetDeviceCaps(hDC.ToInt32, VERTSIZE) / 25.4  'GetDeviceCaps(hDC, VERTSIZE) returns millimeters, so convert in inches
            HorizontalSize = GetDeviceCaps(hDC.ToInt32, HORZSIZE) / 25.4 'GetDeviceCaps(hDC, HORZSIZE) returns millimeters, so convert in inches

            ' Dots per inch is the resolution divided by the page size in inches. For example, a
            ' 60-dot offset at 600 dots per inch is 0.1 inch, or 10 hundredths.
            TopMinimumMargin = ((TopMinimumMargin / (VerticalResolution / VerticalSize)) * 100) 'Top minimum margin in hundredths of inches
            LeftMinimumMargin = ((LeftMinimumMargin / (HorizontalResolution / HorizontalSize)) * 100) 'Left minimum margin in hundredths of inches

            'Fix the printer margins by removing printer unprintable margins
            TopFixedMargin = BrokenMargins.Top - TopMinimumMargin 'The fixed top margin
            LeftFixedMargin = BrokenMargins.Left - LeftMinimumMargin 'The fixed left margin
            ' The Margins constructor rejects negative values. Clamping here keeps the subtraction
            ' from throwing when the requested margin is smaller than the printer offset.
            If LeftFixedMargin < 0 Then LeftFixedMargin = 0 'If left margin is set too low set it to zero
            If TopFixedMargin < 0 Then TopFixedMargin = 0 'If top margin is set too low set it to zero
            ' Only Left and Top are adjusted. Right and Bottom are kept as passed in, and CInt
            ' rounds to whole hundredths.
            BrokenMargins = New System.Drawing.Printing.Margins(CInt(LeftFixedMargin), BrokenMargins.Right, CInt(TopFixedMargin), BrokenMargins.Bottom)
            Return True
        Catch ex As Exception
            BrokenMargins = BackupMargins
            Return False
        End Try

    End Function
End Module
