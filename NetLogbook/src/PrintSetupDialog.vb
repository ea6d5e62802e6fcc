' Edits the shared print job's printer, paper, orientation and margin settings, and draws a scaled
' page preview. Load copies AppHelpers.PrintJob's settings into PrintPS, then fills the combos and
' boxes. From then on, most control handlers write their change straight into PrintJob and call
' PreviewImage. OK stores margins, gutter and flags in My.Settings, while Cancel assigns the
' copies back. PreviewImage draws through a Graphics that the form's Paint handler creates on
' PreviewPicture, so nothing is drawn before the first paint.
#Region " Imports Statements "

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

#End Region
Public NotInheritable Class PrintSetupDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the clones taken in Load. Cancel is the only path that hands them back to PrintJob, so
    ''' closing any other way keeps every change the handlers made.
    ''' </summary>
    Private ReadOnly PrintPS As New PrintDocument

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs however the form closes, so the window position is saved on OK, Cancel or the close box
    ''' alike.
    ''' </summary>
    Private Sub PrintSetupDialog_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        My.Settings.PrintPageSetupLocation = Me.Location
        My.Settings.Save()
    End Sub

    Private Sub PrintSetupDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Location = My.Settings.PrintPageSetupLocation

        ' Clones are needed because the handlers below change PrintJob in place. Without them,
        ' Cancel would have nothing unchanged to restore.
        PrintPS.PrinterSettings = CType(AppHelpers.PrintJob.PrinterSettings.Clone(), PrinterSettings)
        PrintPS.DefaultPageSettings = CType(AppHelpers.PrintJob.DefaultPageSettings.Clone(), PageSettings)

        ' Fill combo boxes
        Dim PrinterName As String = AppHelpers.PrintJob.PrinterSettings.PrinterName
        For Each strPrinter As String In Printing.PrinterSettings.InstalledPrinters
            PrinterCombo.Items.Add(strPrinter)
            ' Setting SelectedIndex here raises PrinterCombo_SelectedIndexChanged during Load.
            ' That handler refills the paper combos and margin boxes, which the following steps
            ' then overwrite.
            If strPrinter = PrinterName Then PrinterCombo.SelectedIndex = PrinterCombo.Items.IndexOf(strPrinter)
        Next

        Dim PaperName As String = AppHelpers.PrintJob.PrinterSettings.DefaultPageSettings.PaperSize.PaperName
        PaperSizeCombo.Items.Clear()
        Dim Pap As System.Drawing.Printing.PaperSize
        ' Items are added in the collection's own order, so a combo index maps directly to
        ' PaperSizes by position in PaperSizeCombo_SelectedIndexChanged.
        For Each Pap In AppHelpers.PrintJob.PrinterSettings.PaperSizes
            PaperSizeCombo.Items.Add(Pap.PaperName)
            If Pap.PaperName = PaperName Then PaperSizeCombo.SelectedIndex = PaperSizeCombo.Items.IndexOf(Pap.PaperName)
        Next

        Dim TrayName As String = AppHelpers.PrintJob.PrinterSettings.DefaultPageSettings.PaperSource.SourceName
        PaperSourceCombo.Items.Clear()
        Dim Tray As System.Drawing.Printing.PaperSource
        For Each Tray In AppHelpers.PrintJob.PrinterSettings.PaperSources
            PaperSourceCombo.Items.Add(Tray.SourceName)
            If Tray.SourceName = TrayName Then PaperSourceCombo.SelectedIndex = PaperSourceCombo.Items.IndexOf(Tray.SourceName)
        Next

        ' Settings values
        LeftMarginBox.Text = My.Settings.PMarginLeft
        ' These assignments come after the printer selection above, so the saved values replace
        ' the ones PrinterCombo_SelectedIndexChanged derived from the printer's margins.
        RightMarginBox.Text = My.Settings.PMarginRight
        TopMarginBox.Text = My.Settings.PMarginTop
        BottomMarginBox.Text = My.Settings.PMarginBottom
        BlackWhiteCheckBox.Checked = My.Settings.PrinterBW
        PauseCheckBox.Checked = My.Settings.PrinterPause
        LandscapeRadio.Checked = AppHelpers.PrintJob.DefaultPageSettings.Landscape
        ' Both radios are set from the same flag, so exactly one of them starts checked.
        PortraitRadio.Checked = Not AppHelpers.PrintJob.DefaultPageSettings.Landscape
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' PrintGutter carries the gutter between openings, and the Activated handler reads it back
        ' into GutterBox.
        AppHelpers.PrintGutter = Gutter
        My.Settings.PMarginGutter = AppHelpers.PrintGutter
        ' Val returns 0 for text with no leading number, so a blank or non-numeric box is stored
        ' as a zero margin.
        My.Settings.PMarginLeft = Val(LeftMarginBox.Text)
        My.Settings.PMarginRight = Val(RightMarginBox.Text)
        My.Settings.PMarginTop = Val(TopMarginBox.Text)
        My.Settings.PMarginBottom = Val(BottomMarginBox.Text)
        My.Settings.PrinterBW = BlackWhiteCheckBox.Checked
        My.Settings.PrinterPause = PauseCheckBox.Checked
        My.Settings.Save()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every handler has already applied its edits to PrintJob, which is why undoing them needs the
    ''' saved copies rather than just closing.
    ''' </summary>
    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' This assigns back the copies of PrintJob's settings that Load took.
        AppHelpers.PrintJob.PrinterSettings = PrintPS.PrinterSettings
        AppHelpers.PrintJob.DefaultPageSettings = PrintPS.DefaultPageSettings
        Me.Close()
    End Sub

    ''' <summary>
    ''' Created in PrintSetupDialog_Paint and disposed there when it is replaced. While it is
    ''' Nothing, PreviewImage draws nothing, which covers the handler calls raised during Load.
    ''' </summary>
    Dim grfx As Graphics
    ''' <summary>
    ''' Gutter value taken from GutterBox; it widens the left margin in the preview.
    ''' </summary>
    Dim Gutter As Integer
    Private Sub PreviewImage()
        If grfx Is Nothing Then
            Exit Sub
        End If

        grfx.Clear(Me.BackColor)

        Dim Tw As Integer
        Dim Th As Integer
        Dim I As Integer
        Dim J As Integer

        'Calculate width of graphic
        If Not AppHelpers.PrintJob.DefaultPageSettings.Landscape Then
            Tw = AppHelpers.PrintJob.DefaultPageSettings.PaperSize.Width * 0.1
            Th = AppHelpers.PrintJob.DefaultPageSettings.PaperSize.Height * 0.1

            I = AppHelpers.PrintJob.DefaultPageSettings.PaperSize.Width * 0.1
            J = AppHelpers.PrintJob.DefaultPageSettings.PaperSize.Height * 0.1
        Else
            Tw = AppHelpers.PrintJob.DefaultPageSettings.PaperSize.Height * 0.1
            Th = AppHelpers.PrintJob.DefaultPageSettings.PaperSize.Width * 0.1
            I = AppHelpers.PrintJob.DefaultPageSettings.PaperSize.Height * 0.1

            J = AppHelpers.PrintJob.DefaultPageSettings.PaperSize.Width * 0.1

        End If

        Dim rect As Rectangle
        ' Create rectangle for Shadow.

        rect = New Rectangle(5, 5, I, J)

        ' Fill rectangle to screen.

        Using fillBrush As New SolidBrush(Color.Gray)
            grfx.FillRectangle(fillBrush, rect)
        End Using

        rect = New Rectangle(0, 0, Tw, Th)
        Using whiteBrush As New SolidBrush(Color.White)
            grfx.FillRectangle(whiteBrush, rect)
        End Using

        ' The blue hatched strip spans the full page height and is as wide as the scaled gutter.
        rect = New Rectangle(0, 0, Gutter * 0.3973, Th)
        Using FillHatch As New HatchBrush(HatchStyle.LightUpwardDiagonal, Color.Blue)
            grfx.FillRectangle(FillHatch, rect)
        End Using

        ' Calculation for the top & left margin
        Dim TopMarCal As Integer = Val(TopMarginBox.Text) * 0.3973
        ' The gutter is added to the left margin, so the printable area starts after it. For
        ' example, left 10 and gutter 5 give 3.973 + 1.9865 = 5.9595, which the Integer assignment
        ' rounds to 6.
        Dim LeftMarCal As Integer = Val(LeftMarginBox.Text) * 0.3973 + Gutter * 0.3973

        ' Continuing the example with Tw = 85 and a right box of 10: Convert.ToInt32(3.973) = 4,
        ' so Width = 85 - 4 - 6 = 75.
        Dim Width As Integer = Tw - Convert.ToInt32(Val(RightMarginBox.Text) * 0.3973) - LeftMarCal
        Dim Height As Integer = Th - Convert.ToInt32(Val(BottomMarginBox.Text) * 0.3973) - TopMarCal

        rect = New Rectangle(LeftMarCal, TopMarCal, Width, Height)

        ' Fill the rectangle.
        Using gridBrush As New HatchBrush(HatchStyle.SmallGrid, Color.DimGray)
            grfx.FillRectangle(gridBrush, rect)
        End Using

    End Sub

    ''' <summary>
    ''' Portrait has no handler of its own; this one also fires when Landscape is unchecked, and
    ''' Checked = False then sets portrait.
    ''' </summary>
    Private Sub LandscapeRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LandscapeRadio.CheckedChanged
        'Landscape
        AppHelpers.PrintJob.DefaultPageSettings.Landscape = LandscapeRadio.Checked
        PreviewImage()
    End Sub

    Private Sub PaperSizeCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaperSizeCombo.SelectedIndexChanged
        'Paper Size
        AppHelpers.PrintJob.DefaultPageSettings.PaperSize = AppHelpers.PrintJob.PrinterSettings.PaperSizes(PaperSizeCombo.SelectedIndex)
        PreviewImage()
    End Sub

    Private Sub PaperSourceCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaperSourceCombo.SelectedIndexChanged
        'Paper Source
        AppHelpers.PrintJob.DefaultPageSettings.PaperSource = AppHelpers.PrintJob.PrinterSettings.PaperSources(PaperSourceCombo.SelectedIndex)
    End Sub

    Private Sub PrintSetupDialog_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If grfx IsNot Nothing Then grfx.Dispose()
        grfx = Me.PreviewPicture.CreateGraphics

        PreviewImage()
    End Sub

    Private Sub TopMarginBox_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopMarginBox.ValueChanged
        ' Both PrintJob's page settings and its printer's default page settings are updated.
        ' PrinterCombo_SelectedIndexChanged reads the margins back from
        ' PrintJob.DefaultPageSettings. For example, 10 in the box gives 39.37, stored as 39.
        AppHelpers.PrintJob.DefaultPageSettings.Margins.Top = Val(TopMarginBox.Text * 3.937)
        AppHelpers.PrintJob.PrinterSettings.DefaultPageSettings.Margins.Top = Val(TopMarginBox.Text * 3.937)
        PreviewImage()
    End Sub

    Private Sub BottomMarginBox_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BottomMarginBox.ValueChanged
        AppHelpers.PrintJob.DefaultPageSettings.Margins.Bottom = Val(BottomMarginBox.Text * 3.937)
        AppHelpers.PrintJob.PrinterSettings.DefaultPageSettings.Margins.Bottom = Val(BottomMarginBox.Text * 3.937)
        PreviewImage()
    End Sub

    Private Sub LeftMarginBox_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LeftMarginBox.ValueChanged
        AppHelpers.PrintJob.DefaultPageSettings.Margins.Left = Val(LeftMarginBox.Text * 3.937)
        AppHelpers.PrintJob.PrinterSettings.DefaultPageSettings.Margins.Left = Val(LeftMarginBox.Text * 3.937)
        PreviewImage()
    End Sub

    Private Sub RightMarginBox_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RightMarginBox.ValueChanged
        AppHelpers.PrintJob.DefaultPageSettings.Margins.Right = Val(RightMarginBox.Text * 3.937)
        AppHelpers.PrintJob.PrinterSettings.DefaultPageSettings.Margins.Right = Val(RightMarginBox.Text * 3.937)
        PreviewImage()
    End Sub

    Private Sub GutterBox_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GutterBox.ValueChanged
        Gutter = GutterBox.Text
        PreviewImage()
    End Sub

    ''' <summary>
    ''' Changing PrinterName switches the printer whose PaperSizes and PaperSources are listed. Both
    ''' combos are rebuilt from that printer and preselected from its defaults.
    ''' </summary>
    Private Sub PrinterCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrinterCombo.SelectedIndexChanged
        AppHelpers.PrintJob.PrinterSettings.PrinterName = PrinterCombo.Text

        Dim PaperName As String = AppHelpers.PrintJob.PrinterSettings.DefaultPageSettings.PaperSize.PaperName
        PaperSizeCombo.Items.Clear()
        Dim Pap As System.Drawing.Printing.PaperSize
        For Each Pap In AppHelpers.PrintJob.PrinterSettings.PaperSizes
            PaperSizeCombo.Items.Add(Pap.PaperName)
            If Pap.PaperName = PaperName Then PaperSizeCombo.SelectedIndex = PaperSizeCombo.Items.IndexOf(Pap.PaperName)
        Next

        Dim TrayName As String = AppHelpers.PrintJob.PrinterSettings.DefaultPageSettings.PaperSource.SourceName
        PaperSourceCombo.Items.Clear()
        Dim Tray As System.Drawing.Printing.PaperSource
        For Each Tray In AppHelpers.PrintJob.PrinterSettings.PaperSources
            PaperSourceCombo.Items.Add(Tray.SourceName)
            If Tray.SourceName = TrayName Then PaperSourceCombo.SelectedIndex = PaperSourceCombo.Items.IndexOf(Tray.SourceName)
        Next

        ' Int truncates, so the round trip loses precision: a margin of 39 gives 9.906, which
        ' shows as 9. Setting the box also raises its ValueChanged handler, which writes 9 * 3.937
        ' = 35.43, stored as 35, back to the margin.
        LeftMarginBox.Text = Int(AppHelpers.PrintJob.DefaultPageSettings.Margins.Left * 0.254)
        RightMarginBox.Text = Int(AppHelpers.PrintJob.DefaultPageSettings.Margins.Right * 0.254)
        TopMarginBox.Text = Int(AppHelpers.PrintJob.DefaultPageSettings.Margins.Top * 0.254)
        BottomMarginBox.Text = Int(AppHelpers.PrintJob.DefaultPageSettings.Margins.Bottom * 0.254)
        PreviewImage()

    End Sub

    ''' <summary>
    ''' Graphics from CreateGraphics is not kept by the control, so the preview must be drawn again
    ''' whenever PreviewPicture repaints.
    ''' </summary>
    Private Sub PreviewPicture_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PreviewPicture.Paint
        PreviewImage()
    End Sub

    Private Sub PrintSetupDialog_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Assigning the text raises GutterBox_ValueChanged when the value differs, which copies it
        ' into Gutter before the preview is drawn.
        GutterBox.Text = AppHelpers.PrintGutter
        PreviewImage()
        ' Refresh raises the form's Paint event, which creates grfx if it is still Nothing and
        ' draws the preview.
        Me.Refresh()
    End Sub

End Class
