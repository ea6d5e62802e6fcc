''' <summary>
''' Dialog that edits the shared printdocument2 live while showing a scaled preview of the page, and
''' saves margins, gutter and print options to My.Settings. Load snapshots printdocument2's printer
''' and page settings into printdocument3, fills the printer, paper-size and paper-source lists,
''' then loads saved margins. Each control's change handler writes straight into printdocument2 and
''' calls draw to repaint the preview on PicPaper. OK stores the gutter and margins in settings, and
''' Cancel puts the snapshot back into printdocument2. Margin boxes hold millimetres, while
''' printdocument2 margins and paper sizes are in hundredths of an inch.
''' </summary>
Public Class PrintPageSetup
    ''' <summary>
    ''' Snapshot of printdocument2's settings taken on Load, read only by Cancel to undo the live
    ''' edits.
    ''' </summary>
    Private printdocument3 As New Printing.PrintDocument
    ''' <summary>
    ''' Graphics created from PicPaper in the paint handler and replaced on each paint.
    ''' </summary>
    Private g As Graphics
    ''' <summary>
    ''' Gutter width in millimetres as typed in TextGutter; it reaches gutter and My.Settings only
    ''' when OK is pressed.
    ''' </summary>
    Private gut As Integer

    Private Sub PrintPageSetup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including after OK or Cancel, so the position is saved even when
        ' changes are cancelled.
        My.Settings.PrintPageSetupLocation = Me.Location
        My.Settings.Save()
    End Sub

    Private Sub PrintPageSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Get settings and fill forms
        Location = My.Settings.PrintPageSetupLocation
        ' Cloned rather than assigned, because the handlers change printdocument2's settings
        ' objects in place; a shared reference would change with them and leave Cancel nothing to
        ' restore.
        printdocument3.PrinterSettings = CType(printdocument2.PrinterSettings.Clone(), Printing.PrinterSettings)
        printdocument3.DefaultPageSettings = CType(printdocument2.DefaultPageSettings.Clone(), Printing.PageSettings)
        'Printer Name
        Dim printername As String = printdocument2.PrinterSettings.PrinterName
        Dim astring As String
        For Each astring In Printing.PrinterSettings.InstalledPrinters
            ComboBox3.Items.Add(astring)
            ' Selecting the current printer fires ComboBox3_SelectedIndexChanged, which refills
            ' the paper lists and overwrites the margin boxes with the printer's margins; the
            ' steps below run after it, so the saved margins win.
            If astring = printername Then ComboBox3.SelectedIndex = ComboBox3.Items.IndexOf(astring)
        Next
        'Paper Size
        Dim pd As System.Drawing.Printing.PaperSize
        ' Matched by name, and with duplicate names IndexOf returns the first match. Selecting
        ' fires ComboBox1_SelectedIndexChanged, which relies on list positions matching PaperSizes
        ' positions.
        Dim defsize As String = printdocument2.PrinterSettings.DefaultPageSettings.PaperSize.PaperName
        ComboBox1.Items.Clear()
        For Each pd In printdocument2.PrinterSettings.PaperSizes
            ComboBox1.Items.Add(pd.PaperName)
            If pd.PaperName = defsize Then ComboBox1.SelectedIndex = ComboBox1.Items.IndexOf(pd.PaperName)
        Next
        'Paper Source
        Dim ps As System.Drawing.Printing.PaperSource
        Dim defsource As String = printdocument2.PrinterSettings.DefaultPageSettings.PaperSource.SourceName
        ComboBox2.Items.Clear()
        For Each ps In printdocument2.PrinterSettings.PaperSources
            ComboBox2.Items.Add(ps.SourceName)
            If ps.SourceName = defsource Then ComboBox2.SelectedIndex = ComboBox2.Items.IndexOf(ps.SourceName)
        Next
        'margins
        TextLeft.Text = My.Settings.PMarginLeft
        TextRight.Text = My.Settings.PMarginRight
        TextTop.Text = My.Settings.PMarginTop
        TextBottom.Text = My.Settings.PMarginBottom
        'print options
        ChkBW.Checked = My.Settings.PrinterBW
        ChkPause.Checked = My.Settings.PrinterPause
        'orientation
        RadLandscape.Checked = printdocument2.DefaultPageSettings.Landscape
        RadPortrait.Checked = Not printdocument2.DefaultPageSettings.Landscape

    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        ' Margins are re-read from the boxes with Val, which gives 0 for text that does not start
        ' with a number.
        gutter = gut
        My.Settings.PMarginGutter = gutter
        My.Settings.PMarginLeft = Val(TextLeft.Text)
        My.Settings.PMarginRight = Val(TextRight.Text)
        My.Settings.PMarginTop = Val(TextTop.Text)
        My.Settings.PMarginBottom = Val(TextBottom.Text)
        My.Settings.PrinterBW = ChkBW.Checked
        My.Settings.PrinterPause = ChkPause.Checked
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        'reset
        printdocument2.PrinterSettings = printdocument3.PrinterSettings
        printdocument2.DefaultPageSettings = printdocument3.DefaultPageSettings
        Me.Close()
    End Sub

    ''' <summary>
    ''' Preview scale is one pixel per tenth of an inch: paper sizes in hundredths of an inch are
    ''' multiplied by 0.1, millimetre values by 0.3973. Example: A4 at 827 x 1169 in portrait gives
    ''' an 83 x 117 page, as Integer assignment rounds 82.7 and 116.9.
    ''' </summary>
    Private Sub draw()
        If Not g Is Nothing Then
            g.Clear(Me.BackColor)

            Dim maxx As Integer
            Dim maxy As Integer
            Dim paperwidth As Integer
            Dim paperlength As Integer
            'Landscape or portrait?
            If Not printdocument2.DefaultPageSettings.Landscape Then
                maxx = printdocument2.DefaultPageSettings.PaperSize.Width * 0.1
                maxy = printdocument2.DefaultPageSettings.PaperSize.Height * 0.1
                paperwidth = printdocument2.DefaultPageSettings.PaperSize.Width * 0.1
                paperlength = printdocument2.DefaultPageSettings.PaperSize.Height * 0.1
            Else ' Landscape
                ' Landscape swaps the axes, so the paper height becomes the preview width.
                maxx = printdocument2.DefaultPageSettings.PaperSize.Height * 0.1
                maxy = printdocument2.DefaultPageSettings.PaperSize.Width * 0.1
                paperwidth = printdocument2.DefaultPageSettings.PaperSize.Height * 0.1
                paperlength = printdocument2.DefaultPageSettings.PaperSize.Width * 0.1
            End If
            'draw shadow
            Dim r As System.Drawing.Rectangle = New Rectangle(5, 5, paperwidth, paperlength)
            Dim myBrush2 As New SolidBrush(Color.Gray)
            g.FillRectangle(myBrush2, r)
            myBrush2.Dispose()

            'draw scale paper
            r = New Rectangle(0, 0, maxx, maxy)
            myBrush2 = New SolidBrush(Color.White)
            g.FillRectangle(myBrush2, r)
            myBrush2.Dispose()

            'draw gutter hatch
            Dim hatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.LightUpwardDiagonal, Color.Blue)
            ' For a 10 mm gutter the strip is 10*0.3973=3.97, converted to 4 pixels wide.
            r = New Rectangle(0, 0, gut * 0.3973, maxy)
            g.FillRectangle(hatch, r)
            hatch.Dispose()
            'draw margins
            Dim topmargin As Integer = Val(TextTop.Text) * 0.3973
            ' The grid starts after both the left margin and the gutter. With 20 mm margins, no
            ' gutter and A4 portrait, left and top are 7.95 rounded to 8, so width is 83-8-8=67
            ' and height 117-8-8=101.
            Dim leftmargin As Integer = Val(TextLeft.Text) * 0.3973 + gut * 0.3973
            Dim gridwidth As Integer = maxx - CInt(Val(TextRight.Text) * 0.3973) - leftmargin
            Dim gridheight As Integer = maxy - CInt(Val(TextBottom.Text) * 0.3973) - topmargin
            r = New Rectangle(leftmargin, topmargin, gridwidth, gridheight)
            Dim hatch2 As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.SmallGrid, Color.DimGray)
            g.FillRectangle(hatch2, r)
            hatch2.Dispose()
        End If
    End Sub

    Private Sub RadLandscape_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadLandscape.CheckedChanged
        printdocument2.DefaultPageSettings.Landscape = RadLandscape.Checked
        draw()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The list was filled from this same PaperSizes collection in order, so the selected index
        ' picks the matching PaperSize.
        printdocument2.DefaultPageSettings.PaperSize = printdocument2.PrinterSettings.PaperSizes.Item(ComboBox1.SelectedIndex)
        draw()
    End Sub

    ''' <summary>
    ''' No redraw, as the paper source does not change the preview.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        'just set this
        printdocument2.DefaultPageSettings.PaperSource = printdocument2.PrinterSettings.PaperSources.Item(ComboBox2.SelectedIndex)

    End Sub

    Private Sub PrintPageSetup_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicPaper.Paint
        ' draw does nothing until g exists, so the preview first appears when the paper box paints.
        If g IsNot Nothing Then g.Dispose()
        ' The previous Graphics is disposed first, so repeated paints keep only one alive.
        g = PicPaper.CreateGraphics

        draw()
    End Sub

    Private Sub TextTop_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextTop.ValueChanged
        'convert mm to hundredths of an inch
        printdocument2.DefaultPageSettings.Margins.Top = Val(TextTop.Text * 3.937)
        ' Written to both page-settings objects so code reading either one sees the new margin;
        ' the other three margin handlers do the same.
        printdocument2.PrinterSettings.DefaultPageSettings.Margins.Top = Val(TextTop.Text * 3.937)

        draw()
    End Sub

    Private Sub TextBottom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBottom.ValueChanged
        printdocument2.DefaultPageSettings.Margins.Bottom = Val(TextBottom.Text * 3.937)
        printdocument2.PrinterSettings.DefaultPageSettings.Margins.Bottom = Val(TextBottom.Text * 3.937)

        draw()
    End Sub

    Private Sub TextLeft_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextLeft.ValueChanged
        printdocument2.DefaultPageSettings.Margins.Left = Val(TextLeft.Text * 3.937)
        printdocument2.PrinterSettings.DefaultPageSettings.Margins.Left = Val(TextLeft.Text * 3.937)

        draw()
    End Sub

    Private Sub TextRight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextRight.ValueChanged
        printdocument2.DefaultPageSettings.Margins.Right = Val(TextRight.Text * 3.937)
        printdocument2.PrinterSettings.DefaultPageSettings.Margins.Right = Val(TextRight.Text * 3.937)
        draw()
    End Sub

    Private Sub TextGutter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextGutter.ValueChanged
        ' The text converts implicitly to Integer, rounding any fraction.
        gut = TextGutter.Text

        draw()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Kludge to fix up values
        Timer1.Enabled = False
        TextGutter.Text = gutter
        draw()
    End Sub

    ''' <summary>
    ''' Switching printer refills both paper lists from the new printer's collections and replaces
    ''' the margin boxes with that printer's default margins.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        'set printer
        printdocument2.PrinterSettings.PrinterName = ComboBox3.Text

        'Paper Size
        Dim pd As System.Drawing.Printing.PaperSize
        Dim defsize As String = printdocument2.PrinterSettings.DefaultPageSettings.PaperSize.PaperName
        ComboBox1.Items.Clear()
        For Each pd In printdocument2.PrinterSettings.PaperSizes
            ComboBox1.Items.Add(pd.PaperName)
            If pd.PaperName = defsize Then ComboBox1.SelectedIndex = ComboBox1.Items.IndexOf(pd.PaperName)
        Next
        'Paper Source
        Dim ps As System.Drawing.Printing.PaperSource
        Dim defsource As String = printdocument2.PrinterSettings.DefaultPageSettings.PaperSource.SourceName
        ComboBox2.Items.Clear()
        For Each ps In printdocument2.PrinterSettings.PaperSources
            ComboBox2.Items.Add(ps.SourceName)
            If ps.SourceName = defsource Then ComboBox2.SelectedIndex = ComboBox2.Items.IndexOf(ps.SourceName)
        Next

        'Reset margins to printer settings
        TextLeft.Text = Int(printdocument2.DefaultPageSettings.Margins.Left * 0.254)
        TextRight.Text = Int(printdocument2.DefaultPageSettings.Margins.Right * 0.254)
        TextTop.Text = Int(printdocument2.DefaultPageSettings.Margins.Top * 0.254)
        TextBottom.Text = Int(printdocument2.DefaultPageSettings.Margins.Bottom * 0.254)
        draw()
    End Sub

    ''' <summary>
    ''' Also handles PicPaper.Paint and draws with whatever g currently holds.
    ''' </summary>
    Private Sub PicPaper_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicPaper.Paint
        draw()
    End Sub

End Class
