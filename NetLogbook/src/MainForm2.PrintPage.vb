' Draws one printed page each time PrintDocument1 raises PrintPage, working through a fixed chain
' of sections that Boolean fields such as _printCoverPage and _printFlights switch on, so the
' first flag still set decides the page. Each section keeps its page or row cursor in form fields,
' clears its flag when finished and sets e.HasMorePages so the framework calls back. Shapes,
' captions and rules come from query results read through late-bound CallByName calls on the
' shared _printCommand, placed in a design grid scaled to the margin bounds. Entry pages take two
' calls, a left and a right half, sharing _pageTotals and _runningTotals.
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports System.Text

Partial Public NotInheritable Class MainForm2
    Inherits System.Windows.Forms.Form

#Region " Printing "
    ''' <summary>
    ''' Runs once per page, and the framework calls it again only while e.HasMorePages is left True,
    ''' so every branch sets that value before returning. Locals are rebuilt on each call, so all
    ''' paging state that must survive between pages lives in form fields.
    ''' </summary>
    Private Sub PrintPageContent(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The odd and even layout sets belong to the two halves of an entry page: the odd set is
        ' filled and used only when HalfPageCount is odd, the even set only when it is even, each
        ' from the last row of its own layout query.
        Dim evenRowTop As Integer
        Dim evenRowHeight As Single
        Dim oddRowTop As Integer
        Dim oddRowHeight As Single
        Dim oddPageTotalY, oddCarriedTotalY, oddGrandTotalY As Integer
        Dim evenPageTotalY, evenCarriedTotalY, evenGrandTotalY As Integer
        Dim evenRowCount, oddRowCount As Integer
        Dim rowWidth As Integer
        Dim rs As Object
        Dim x, y As Integer
        Dim lrect As Rectangle
        Dim lgbrush As LinearGradientBrush

        ' Runs before any branch, so when _printerPause is set a modal message box halts every
        ' page, blank filler pages included, until the user presses OK.
        If _printerPause Then MessageBox.Show(StackGuard.GetText(-1286729399), StackGuard.GetText(-1286729367), MessageBoxButtons.OK)
        ' Counts every call, blank pages included; the entry and back-cover branches test its
        ' parity to decide whether a filler page must come first.
        _pageCounter += 1
        ' Produces the blank page requested after the cover: all three statements belong to the
        ' single-line If, so the flag is cleared and the call returns with HasMorePages True
        ' before anything is drawn, and the next call resumes with the following section.
        If _insertBlankPage Then _insertBlankPage = False : e.HasMorePages = True : Exit Sub
        ' Margins are taken from this page's settings on every call and passed with the page
        ' Graphics to PrintMarginHelper.AdjustMargins before the left and top margins are copied
        ' into the offsets.
        _pageMargins = e.PageSettings.Margins
        PrintMarginHelper.AdjustMargins(_pageMargins, e.Graphics)
        '
        ' Set some standard values
        _horizontalOffset = _pageMargins.Left
        ' Both offsets are refreshed on every page before any drawing, so every position drawn on
        ' this page is taken from the current page's margins.
        _verticalOffset = _pageMargins.Top
        '
        ' Adjust values for non standard page
        _horizontalScale = CSng((e.MarginBounds.Width - AppHelpers.PrintGutter * 3.973) / 2670.0#)
        ' The grid is 2670 design units wide less a gutter allowance of PrintGutter times 3.973,
        ' and 1460 units tall, and these ratios turn design units into page units. A margin box
        ' 1000 high gives 1000 / 1460, about 0.685; a width of 750 with a zero gutter gives 750 /
        ' 2670, about 0.281.
        _verticalScale = CSng(e.MarginBounds.Height / 1460.0#)
        '
        ' See what type of print was requested
        Dim ssql As String = String.Empty
        ' The first flag found set picks the query text for the shared shape, text and line reads
        ' below; when none of these seven flags is set, as on entry and back-cover pages, ssql
        ' stays empty. The profile section uses one text for its first page and another once
        ' either list page counter has moved past 0.
        If _printCoverPage Then
            ssql = StackGuard.GetText(-1286651170)
        ElseIf _printProfilePages Then
            If _firstListPage = 0 AndAlso _secondListPage = 0 Then
                ssql = StackGuard.GetText(-1286729370)
            Else
                ssql = StackGuard.GetText(-1286729346)
            End If
        ElseIf _printTotalsPages Then
            ssql = StackGuard.GetText(-1286728055)
        ElseIf _printRemindersPages Then
            ssql = StackGuard.GetText(-1286728064)
        ElseIf _printAircraftTotalsPages Then
            ssql = StackGuard.GetText(-1286728040)
        ElseIf _printLocationPages Then
            ssql = StackGuard.GetText(-1286728048)
        ElseIf _printCodePages Then
            ssql = StackGuard.GetText(-1286728024)
        End If
        '
        ' Prepare to print
        CallByName(_printCommand, StackGuard.GetText(-1286728032), CallType.Let, StackGuard.GetText(-1286728003))
        ' The shared command is set up by late binding: one property is assigned, an item is
        ' fetched by key from a collection property and given ssql as its value, and the read
        ' result becomes rs. Because _printCommand is reused for every query in this method, each
        ' result is closed before the command is set up again.
        CallByName(CallByName(_printCommand, StackGuard.GetText(-1286727952), CallType.Get)(StackGuard.GetText(-1286729234)), StackGuard.GetText(-1286659573), CallType.Let, ssql)
        rs = CallByName(_printCommand, StackGuard.GetText(-1286728179), CallType.Get)
        ' Each shape row gives x, y, width and height in design units at ordinals 3 to 6 and a
        ' kind at ordinal 7. A kind of -1 outlines with _borderPen, 0 fills with _textBrush, 1 and
        ' 2 fill with the light and dark band brushes, and 3 fills a horizontal gradient from
        ' PrimaryColor to SecondaryColor; any other kind draws nothing. Reading stops when the
        ' late-bound read returns False.
        Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
            Select Case CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7)
                Case -1 ' Border
                    e.Graphics.DrawRectangle(_borderPen, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))), ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))))
                Case 0
                    e.Graphics.FillRectangle(_textBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))), ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))))
                Case 1
                    e.Graphics.FillRectangle(_lightBandBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))), ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))))
                Case 2
                    e.Graphics.FillRectangle(_darkBandBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))), ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))))
                Case 3 ' Gradient
                    ' The gradient brush needs an integer Rectangle, so every converted value is
                    ' rounded with CInt, and the brush is disposed straight after the fill because
                    ' a new one is made for each gradient row.
                    lrect = New Rectangle(CInt(ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3)))), CInt(OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4)))), CInt(Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5)))), CInt(ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6)))))
                    lgbrush = New LinearGradientBrush(lrect, AppHelpers.PrimaryColor, AppHelpers.SecondaryColor, LinearGradientMode.Horizontal)
                    e.Graphics.FillRectangle(lgbrush, lrect)
                    lgbrush.Dispose()
            End Select
        Loop
        CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
        '
        ' Get any text
        CallByName(_printCommand, StackGuard.GetText(-1286728186), CallType.Let, StackGuard.GetText(-1286728173))
        rs = CallByName(_printCommand, StackGuard.GetText(-1286728107), CallType.Get)
        ' Text rows draw the string at ordinal 6 at the design point given by ordinals 3 and 4;
        ' ordinal 5 picks the font, with 0 giving _valueFont and any other value _textFont.
        Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
            If CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5) = 0 Then
                e.Graphics.DrawString(CStr(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 6)), _valueFont, _textBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))))
            Else
                e.Graphics.DrawString(CStr(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 6)), _textFont, _textBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))))
            End If
        Loop
        CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
        '
        ' Get the lines
        CallByName(_printCommand, StackGuard.GetText(-1286728082), CallType.Let, StackGuard.GetText(-1286728069))
        rs = CallByName(_printCommand, StackGuard.GetText(-1286727749), CallType.Get)
        ' Line rows carry two end points, ordinals 2 and 3 for the start and 4 and 5 for the end,
        ' converted through the same helpers as the shapes so the rules line up with the boxes.
        Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
            e.Graphics.DrawLine(Pens.Black, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 2))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))))
        Loop
        CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)

        ' The cover fills the whole physical page, not the margin box, with the stored image,
        ' overlays two title lines and the watermark, and prints as a single page before handing
        ' over to the next section.
        If _printCoverPage Then
            '
            ' Cover page
            lrect = New Rectangle(e.PageBounds.Left, e.PageBounds.Top, e.PageBounds.Right - e.PageBounds.Left, e.PageBounds.Bottom - e.PageBounds.Top)
            ' The previous bitmap is disposed before reloading, so each cover page reads the image
            ' afresh from its own query rather than reusing an old copy.
            If _coverImage IsNot Nothing Then _coverImage.Dispose()
            _coverImage = Nothing
            CallByName(_printCommand, StackGuard.GetText(-1286727756), CallType.Let, StackGuard.GetText(-1286727743))
            ' The image query is keyed with the same text the cover used for its layout query
            ' above, and only its first row is read; the back cover later uses this same key.
            CallByName(CallByName(_printCommand, StackGuard.GetText(-1286727911), CallType.Get)(StackGuard.GetText(-1286729234)), StackGuard.GetText(-1286659573), CallType.Let, StackGuard.GetText(-1286651170))
            rs = CallByName(_printCommand, StackGuard.GetText(-1286727918), CallType.Get)
            If CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get)) Then
                Dim coverBytes As Byte() = CType(CallByName(rs, StackGuard.GetText(-1286665919), CallType.Get, StackGuard.GetText(-1286664395)), Byte())
                ' Image.FromStream needs its stream kept open for the life of the image, so the
                ' decoded picture is copied into a new Bitmap that outlives both Using blocks.
                ' When the query returns no row, _coverImage stays Nothing and no picture is
                ' drawn.
                Using coverStream As New MemoryStream(coverBytes)
                    Using coverSource As Image = Image.FromStream(coverStream)
                        _coverImage = New Bitmap(coverSource)
                    End Using
                End Using
            End If
            CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
            ' With _invertColors set, a lighter copy from ImageTools.ConvertToLight is drawn and
            ' disposed at once, leaving _coverImage itself unchanged.
            If _coverImage IsNot Nothing AndAlso _invertColors Then
                Using lightCover As Bitmap = ImageTools.ConvertToLight(_coverImage)
                    e.Graphics.DrawImage(lightCover, lrect)
                End Using
            ElseIf _coverImage IsNot Nothing Then
                e.Graphics.DrawImage(_coverImage, lrect)
            End If
            ' Each title line is drawn twice: first in _textBrush 10 design units right of and
            ' below its base point, then in gold, or white when colours are inverted, at the base
            ' point, so the first pass shows as a shadow. The name goes at 410,160 and then
            ' 400,150.
            Dim titleFont As New Font(AppHelpers.DisplayFont.Name, 40.0F, FontStyle.Bold Or FontStyle.Italic)
            e.Graphics.DrawString(AppHelpers.UserName, titleFont, _textBrush, ComputeHeaderX(410), OffsetVertical(160))
            e.Graphics.DrawString(StackGuard.GetText(-1286727889), titleFont, _textBrush, ComputeHeaderX(510), OffsetVertical(360))
            Dim titleBrush As SolidBrush
            If _invertColors Then
                titleBrush = New SolidBrush(Color.White)
            Else
                titleBrush = New SolidBrush(Color.Gold)
            End If
            e.Graphics.DrawString(AppHelpers.UserName, titleFont, titleBrush, ComputeHeaderX(400), OffsetVertical(150))
            e.Graphics.DrawString(StackGuard.GetText(-1286727889), titleFont, titleBrush, ComputeHeaderX(500), OffsetVertical(350))
            titleBrush.Dispose()
            titleFont.Dispose()
            Me.PrintWatermark(e)
            ' Clearing the flag makes the next call skip this branch and reach the next section
            ' whose flag is set in the ElseIf chain.
            _printCoverPage = False
            ' When AppHelpers.LastPrintSection matches this section's value, the job ends after it;
            ' otherwise printing continues with the next section. The same pattern closes every
            ' section below.
            If AppHelpers.LastPrintSection = StackGuard.GetText(-1286727883) Then e.HasMorePages = False Else e.HasMorePages = True
            ' With duplex printing the next call becomes the blank page handled near the top of
            ' this method. That page appears only if HasMorePages was left True just above,
            ' because a False value ends the job before another call.
            If _canDuplex Then _insertBlankPage = True : Exit Sub
        ElseIf _printProfilePages Then
            '
            ' Profile page and the two contact lists
            Dim firstFields As String() = {StackGuard.GetText(-1286638531), StackGuard.GetText(-1286638515), StackGuard.GetText(-1286638499), StackGuard.GetText(-1286638483), StackGuard.GetText(-1286638467)}
            Dim secondFields As String() = {StackGuard.GetText(-1286638152), StackGuard.GetText(-1286638153), StackGuard.GetText(-1286638139), StackGuard.GetText(-1286638125), StackGuard.GetText(-1286638111), StackGuard.GetText(-1286638081)}
            Dim lineY As Integer
            ' Only the first profile page, when both list page counters are still 0, draws the
            ' photo and the profile fields on the left side; later pages carry list blocks only.
            If _firstListPage = 0 AndAlso _secondListPage = 0 Then
                If _profileImage IsNot Nothing Then _profileImage.Dispose()
                _profileImage = Nothing
                CallByName(_printCommand, StackGuard.GetText(-1286727872), CallType.Let, StackGuard.GetText(-1286727743))
                ' The photo query is keyed with the same text the first profile page used for its
                ' layout query, and only its first row is read; with no row the photo is simply
                ' left out.
                CallByName(CallByName(_printCommand, StackGuard.GetText(-1286727843), CallType.Get)(StackGuard.GetText(-1286729234)), StackGuard.GetText(-1286659573), CallType.Let, StackGuard.GetText(-1286729370))
                rs = CallByName(_printCommand, StackGuard.GetText(-1286727850), CallType.Get)
                If CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get)) Then
                    Dim photoBytes As Byte() = CType(CallByName(rs, StackGuard.GetText(-1286665919), CallType.Get, StackGuard.GetText(-1286664395)), Byte())
                    Using photoStream As New MemoryStream(photoBytes)
                        Using photoSource As Image = Image.FromStream(photoStream)
                            _profileImage = New Bitmap(photoSource)
                        End Using
                    End Using
                End If
                CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                ' The photo box is 200 by 120 design units with its corner at 500,100.
                lrect = New Rectangle(CInt(ComputeHeaderX(500)), CInt(OffsetVertical(100)), CInt(Me.ScaleHorizontal(200)), CInt(ScaleVertical(120)))
                If _profileImage IsNot Nothing AndAlso _invertColors Then
                    Using lightProfile As Bitmap = ImageTools.ConvertToLight(_profileImage)
                        e.Graphics.DrawImage(lightProfile, lrect)
                    End Using
                ElseIf _profileImage IsNot Nothing Then
                    e.Graphics.DrawImage(_profileImage, lrect)
                End If
                ' The 45-point font exists only to measure its line height on this Graphics and is
                ' disposed at once. That height, in page units, is added after the vertical
                ' conversion, so the two italic captions below sit that far under design y 150 and
                ' 200.
                Dim headingFont As New Font(StackGuard.GetText(-1286727837), 45.0F, FontStyle.Italic)
                Dim headingHeight As Single = headingFont.GetHeight(e.Graphics)
                headingFont.Dispose()
                e.Graphics.DrawString(StackGuard.GetText(-1286728567), New Font(AppHelpers.DisplayFont.Name, 12.0F, FontStyle.Italic), New SolidBrush(Color.Black), ComputeHeaderX(500), OffsetVertical(150) + headingHeight)
                ' Every profile value comes from row 0 and is guarded twice: an empty table or a
                ' DBNull field yields an empty caption rather than an exception.
                If _profileData.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(_profileData.Tables(0).Rows(0)(StackGuard.GetText(-1286638361))) Then
                    _messageCaption = _profileData.Tables(0).Rows(0)(StackGuard.GetText(-1286638361)).ToString
                Else
                    _messageCaption = String.Empty
                End If
                e.Graphics.DrawString(_messageCaption, New Font(AppHelpers.DisplayFont.Name, 12.0F, FontStyle.Italic), New SolidBrush(Color.Black), ComputeHeaderX(500), OffsetVertical(200) + headingHeight)
                ' The second value read this way is drawn in the regular text font at design y
                ' 442, just above the stacked fields that start at 492.
                If _profileData.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(_profileData.Tables(0).Rows(0)(StackGuard.GetText(-1286638547))) Then
                    _messageCaption = _profileData.Tables(0).Rows(0)(StackGuard.GetText(-1286638547)).ToString
                Else
                    _messageCaption = String.Empty
                End If
                e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(500), OffsetVertical(442))
                lineY = 492
                ' The five fields stack down from design y 492, but the 30-unit step is taken only
                ' after a nonempty value, so missing fields leave no gaps: three nonempty values
                ' land at 492, 522 and 552.
                For Each fieldName As String In firstFields
                    If _profileData.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(_profileData.Tables(0).Rows(0)(fieldName)) Then
                        _messageCaption = CStr(_profileData.Tables(0).Rows(0)(fieldName))
                    Else
                        _messageCaption = String.Empty
                    End If
                    If _messageCaption.Length > 0 Then
                        e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(500), OffsetVertical(lineY))
                        lineY += 30
                    End If
                Next
                ' A Date value is formatted with the invariant culture. Other values are parsed
                ' with Date.TryParse under the current culture and reformatted the same way, and
                ' text that does not parse is printed as it stands.
                If _profileData.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(_profileData.Tables(0).Rows(0)(StackGuard.GetText(-1286638162))) Then
                    Dim profileValue As Object = _profileData.Tables(0).Rows(0)(StackGuard.GetText(-1286638162))
                    Dim parsedDate As Date
                    If TypeOf profileValue Is Date Then
                        parsedDate = CDate(profileValue)
                        _messageCaption = parsedDate.ToString(StackGuard.GetText(-1286728547), CultureInfo.InvariantCulture)
                    ElseIf Date.TryParse(Convert.ToString(profileValue), parsedDate) Then
                        _messageCaption = parsedDate.ToString(StackGuard.GetText(-1286728547), CultureInfo.InvariantCulture)
                    Else
                        _messageCaption = Convert.ToString(profileValue)
                    End If
                Else
                    _messageCaption = String.Empty
                End If
                e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(500), OffsetVertical(662))
                ' The second array's first field is printed on its own at design y 712, and only
                ' when it is nonempty.
                If _profileData.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(_profileData.Tables(0).Rows(0)(StackGuard.GetText(-1286638152))) Then
                    _messageCaption = CStr(_profileData.Tables(0).Rows(0)(StackGuard.GetText(-1286638152)))
                Else
                    _messageCaption = String.Empty
                End If
                If _messageCaption.Length > 0 Then
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(500), OffsetVertical(712))
                End If
                lineY = 762
                ' The second stack starts at 762 and skips the field already printed at 712, so it
                ' prints at most five values, again stepping 30 only after nonempty ones.
                For Each fieldName As String In secondFields
                    If fieldName <> StackGuard.GetText(-1286638152) Then
                        If _profileData.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(_profileData.Tables(0).Rows(0)(fieldName)) Then
                            _messageCaption = CStr(_profileData.Tables(0).Rows(0)(fieldName))
                        Else
                            _messageCaption = String.Empty
                        End If
                        If _messageCaption.Length > 0 Then
                            e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(500), OffsetVertical(lineY))
                            lineY += 30
                        End If
                    End If
                Next
                ' The last two values close the profile page at design y 932 and 962; unlike the
                ' stacked fields they take fixed positions, and an empty value draws nothing.
                If _profileData.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(_profileData.Tables(0).Rows(0)(StackGuard.GetText(-1286638198))) Then
                    _messageCaption = _profileData.Tables(0).Rows(0)(StackGuard.GetText(-1286638198)).ToString
                Else
                    _messageCaption = String.Empty
                End If
                e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(500), OffsetVertical(932))
                If _profileData.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(_profileData.Tables(0).Rows(0)(StackGuard.GetText(-1286638177))) Then
                    _messageCaption = _profileData.Tables(0).Rows(0)(StackGuard.GetText(-1286638177)).ToString
                Else
                    _messageCaption = String.Empty
                End If
                e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(500), OffsetVertical(962))
                Me.PrintWatermark(e)
            End If
            ' Block counters start at -1 so the first increment gives block 0 at design y 100.
            ' Blocks are 280 units apart, so five blocks begin at 100, 380, 660, 940 and 1220.
            Dim firstBlock As Integer = -1
            Dim secondBlock As Integer = -1
            Dim columnX As Integer
            ' The starting column follows the list page parity: even pages start in the right
            ' column at 1323, odd pages at 0. Page 0 holds the profile on the left, so only its
            ' right column is filled; each later page fills the left column and then the right.
            If _firstListPage Mod 2 = 0 Then
                columnX = 1323
            Else
                columnX = 0
            End If
            ' At least two rows are needed because each step compares row n with row n + 1; with
            ' one row or none the lists print no blocks.
            Dim lastRow As Integer = _profileData.Tables(0).Rows.Count - 1
            If lastRow > 0 Then
                ' A block is printed from row n + 1 whenever its key column differs from row n's,
                ' with the first array's fields drawn at x = columnX + 77. Both lists walk the
                ' same table with separate cursors, so they fill side by side on the same pages.
                Do While _firstListRow <= lastRow - 1
                    If _profileData.Tables(0).Rows(_firstListRow)(StackGuard.GetText(-1286638531)) <> _profileData.Tables(0).Rows(_firstListRow + 1)(StackGuard.GetText(-1286638531)) Then
                        firstBlock += 1
                        lineY = 100
                        For Each fieldName As String In firstFields
                            If _profileData.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(_profileData.Tables(0).Rows(_firstListRow + 1)(fieldName)) Then
                                _messageCaption = _profileData.Tables(0).Rows(_firstListRow + 1)(fieldName).ToString
                            Else
                                _messageCaption = String.Empty
                            End If
                            If _messageCaption.Length > 0 Then
                                e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(columnX + 77), OffsetVertical(lineY + firstBlock * 280))
                                lineY += 30
                            End If
                        Next
                        ' After the fifth block the counter resets and the page count advances.
                        ' From the left column, filling moves to the right column of this page;
                        ' from the right column, the cursor steps past the printed row and the
                        ' loop ends. On page 0 five blocks fill the right column, the count
                        ' becomes 1, and page 1 starts on the left.
                        If firstBlock = 4 Then
                            firstBlock = -1
                            _firstListPage += 1
                            If columnX = 0 Then
                                columnX = 1323
                            Else
                                _firstListRow += 1
                                Exit Do
                            End If
                        End If
                    End If
                    _firstListRow += 1
                Loop
                ' The second list repeats the walk with its own cursor and page count, keyed on
                ' the second array's first field and drawn at x = columnX + 677, so its text falls
                ' at 677 or 2000 against the first list's 77 or 1400.
                If _secondListPage Mod 2 = 0 Then
                    columnX = 1323
                Else
                    columnX = 0
                End If
                Do While _secondListRow <= lastRow - 1
                    If _profileData.Tables(0).Rows(_secondListRow)(StackGuard.GetText(-1286638152)) <> _profileData.Tables(0).Rows(_secondListRow + 1)(StackGuard.GetText(-1286638152)) Then
                        secondBlock += 1
                        lineY = 100
                        For Each fieldName As String In secondFields
                            If _profileData.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(_profileData.Tables(0).Rows(_secondListRow + 1)(fieldName)) Then
                                _messageCaption = _profileData.Tables(0).Rows(_secondListRow + 1)(fieldName).ToString
                            Else
                                _messageCaption = String.Empty
                            End If
                            If _messageCaption.Length > 0 Then
                                e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(columnX + 677), OffsetVertical(lineY + secondBlock * 280))
                                lineY += 30
                            End If
                        Next
                        If secondBlock = 4 Then
                            secondBlock = -1
                            _secondListPage += 1
                            If columnX = 0 Then
                                columnX = 1323
                            Else
                                _secondListRow += 1
                                Exit Do
                            End If
                        End If
                    End If
                    _secondListRow += 1
                Loop
            End If
            ' Another profile page is requested while either cursor is still below lastRow - 1;
            ' both lists must be used up before the flag is cleared and the next section decided.
            If _firstListRow <= lastRow - 1 OrElse _secondListRow <= lastRow - 1 Then
                e.HasMorePages = True
                Exit Sub
            End If
            _printProfilePages = False
            If AppHelpers.LastPrintSection = StackGuard.GetText(-1286638371) Then e.HasMorePages = False Else e.HasMorePages = True
        ElseIf _printTotalsPages Then
            '
            ' Totals pages
            If _previousCount <> 0 Then
                ' Twenty-two rows fit per page, 60 design units apart from y 130. The last index
                ' is the remaining row count less one, capped at 21: with 50 rows on page 2, 50 -
                ' 1 - 44 gives 5, so rows 44 to 49 print.
                Dim lastIndex As Integer = _totalsData.Tables(0).Rows.Count - 1 - _totalsPage * 22
                If lastIndex > 21 Then lastIndex = 21
                Dim rowOffset As Integer = _totalsPage * 22
                For nIdx As Integer = 0 To lastIndex
                    Dim rec As DataRow = _totalsData.Tables(0).Rows(nIdx + rowOffset)
                    _messageCaption = rec(StackGuard.GetText(-1286662478)).ToString
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(30), OffsetVertical(130 + nIdx * 60))
                    ' The name sits at x 30 and seven hour values follow at 680 and then every 280
                    ' units up to 2350, each passed through AppHelpers.FormatHoursMinutesOrEmpty.
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624321)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(680), OffsetVertical(130 + nIdx * 60))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624312)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(950), OffsetVertical(130 + nIdx * 60))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624316)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(1230), OffsetVertical(130 + nIdx * 60))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624277)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(1510), OffsetVertical(130 + nIdx * 60))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624284)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(1790), OffsetVertical(130 + nIdx * 60))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624272)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(2070), OffsetVertical(130 + nIdx * 60))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624505)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(2350), OffsetVertical(130 + nIdx * 60))
                Next
            End If
            Me.PrintWatermark(e)
            ' Pages are counted from 0, so pages 0 through _totalsPageCount print inclusively.
            ' While pages remain, the cursor moves on and the flag stays set for the next call;
            ' the reminder, aircraft total, location and code sections page the same way.
            If _totalsPage < _totalsPageCount Then
                _totalsPage += 1
                e.HasMorePages = True
                Exit Sub
            End If
            _printTotalsPages = False
            If AppHelpers.LastPrintSection = StackGuard.GetText(-1286728530) Then e.HasMorePages = False Else e.HasMorePages = True
        ElseIf _printRemindersPages Then
            '
            ' Reminder pages, two columns
            If _expiryCount <> 0 Then
                ' Forty-four rows fit per page in two columns of 22: indexes 0 to 21 go left at x
                ' 30 and 22 to 43 right at x 1340, each column restarting at y 130. Index 25 lands
                ' at x 1340 and y 130 + 3 * 60 = 310, with its other two values at x + 600 and x +
                ' 950.
                Dim lastIndex As Integer = _expiryReminders.Tables(0).Rows.Count - 1 - _remindersPage * 44
                If lastIndex > 43 Then lastIndex = 43
                For nIdx As Integer = 0 To lastIndex
                    Dim nRowIdx As Integer = nIdx + _remindersPage * 44
                    If nIdx < 22 Then
                        x = 30
                        y = 130 + nIdx * 60
                    Else
                        x = 1340
                        y = 130 + (nIdx - 22) * 60
                    End If
                    Dim rec As DataRow = _expiryReminders.Tables(0).Rows(nRowIdx)
                    ' All three values are read through ToString, so DBNull fields print as empty
                    ' strings instead of failing.
                    _messageCaption = rec(StackGuard.GetText(-1286728513)).ToString
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x), OffsetVertical(y))
                    _messageCaption = rec(StackGuard.GetText(-1286728511)).ToString
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x + 600), OffsetVertical(y))
                    _messageCaption = rec(StackGuard.GetText(-1286728495)).ToString
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x + 950), OffsetVertical(y))
                Next
            End If
            Me.PrintWatermark(e)
            If _remindersPage < _expiryPages Then
                _remindersPage += 1
                e.HasMorePages = True
                Exit Sub
            End If
            _printRemindersPages = False
            If AppHelpers.LastPrintSection = StackGuard.GetText(-1286637002) Then e.HasMorePages = False Else e.HasMorePages = True
        ElseIf _printAircraftTotalsPages Then
            '
            ' Aircraft totals pages
            If _summaryCount <> 0 Then
                ' One column of 22 rows per page, as in the totals section, with the name at x 30
                ' and the seven hour values at x + 650 and then every 280 units.
                Dim lastIndex As Integer = _summaryData.Tables(0).Rows.Count - 1 - _aircraftTotalsPage * 22
                If lastIndex > 21 Then lastIndex = 21
                For nIdx As Integer = 0 To lastIndex
                    Dim nRowIdx As Integer = nIdx + _aircraftTotalsPage * 22
                    x = 30
                    y = 130 + nIdx * 60
                    Dim rec As DataRow = _summaryData.Tables(0).Rows(nRowIdx)
                    _messageCaption = rec(StackGuard.GetText(-1286662478)).ToString
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x), OffsetVertical(y))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624321)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x + 650), OffsetVertical(y))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624312)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x + 920), OffsetVertical(y))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624316)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x + 1200), OffsetVertical(y))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624277)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x + 1480), OffsetVertical(y))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624284)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x + 1760), OffsetVertical(y))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624272)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x + 2040), OffsetVertical(y))
                    _messageCaption = AppHelpers.FormatHoursMinutesOrEmpty(rec(StackGuard.GetText(-1286624505)))
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x + 2320), OffsetVertical(y))
                Next
            End If
            Me.PrintWatermark(e)
            If _aircraftTotalsPage < _summaryPages Then
                _aircraftTotalsPage += 1
                e.HasMorePages = True
                Exit Sub
            End If
            _printAircraftTotalsPages = False
            If AppHelpers.LastPrintSection = StackGuard.GetText(-1286728477) Then e.HasMorePages = False Else e.HasMorePages = True
        ElseIf _printLocationPages Then
            '
            ' Location pages, two columns
            If _airportCount <> 0 Then
                ' Location rows also fit 44 per page in two columns of 22; the text shown first in
                ' each row is built from a separate lookup keyed by that row's key value.
                Dim lastIndex As Integer = _airportsData.Tables(0).Rows.Count - 1 - _locationPage * 44
                If lastIndex > 43 Then lastIndex = 43
                ' One builder serves every row and is cleared before each lookup, so text from one
                ' location never carries over to the next; 35 is only its starting capacity.
                Dim sb As New StringBuilder(35)
                '
                ' Open database
                If CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.GetText(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.GetText(-1286665961), CallType.Method)
                End If
                For nIdx As Integer = 0 To lastIndex
                    Dim nRowIdx As Integer = nIdx + _locationPage * 44
                    Dim rec As DataRow = _airportsData.Tables(0).Rows(nRowIdx)
                    Dim locationKey As String = CStr(rec(StackGuard.GetText(-1286659199)))
                    ' Each location key is looked up separately. Column 2 is appended when the key is found.
                    ' Columns 3 to 5 are appended through their format strings only when they are
                    ' not null and not empty.
                    CallByName(CallByName(LoadedInstanceD, StackGuard.GetText(-1286728463), CallType.Get)(StackGuard.GetText(-1286659390)), StackGuard.GetText(-1286659573), CallType.Let, locationKey)
                    ' When the lookup returns no row the builder stays empty and the row's first
                    ' column prints blank.
                    Dim locationReader As Object = CallByName(LoadedInstanceD, StackGuard.GetText(-1286728694), CallType.Get)
                    sb.Clear()
                    If CBool(CallByName(locationReader, StackGuard.GetText(-1286665894), CallType.Method)) Then
                        sb.Append(CallByName(locationReader, StackGuard.GetText(-1286659540), CallType.Get, 2))
                        If Not CallByName(locationReader, StackGuard.GetText(-1286659524), CallType.Get, 3) Then
                            Dim column3Text As String = CStr(CallByName(CallByName(locationReader, StackGuard.GetText(-1286659540), CallType.Get, 3), StackGuard.GetText(-1286636834), CallType.Get))
                            If column3Text.Length > 0 Then
                                sb.Append(String.Format(StackGuard.GetText(-1286728697), column3Text))
                            End If
                        End If
                        If Not CallByName(locationReader, StackGuard.GetText(-1286659524), CallType.Get, 4) Then
                            Dim column4Text As String = CStr(CallByName(CallByName(locationReader, StackGuard.GetText(-1286659540), CallType.Get, 4), StackGuard.GetText(-1286636834), CallType.Get))
                            If column4Text.Length > 0 Then
                                sb.Append(String.Format(StackGuard.GetText(-1286728686), column4Text))
                            End If
                        End If
                        If Not CallByName(locationReader, StackGuard.GetText(-1286659524), CallType.Get, 5) Then
                            Dim column5Text As String = CStr(CallByName(CallByName(locationReader, StackGuard.GetText(-1286659540), CallType.Get, 5), StackGuard.GetText(-1286636834), CallType.Get))
                            If column5Text.Length > 0 Then
                                sb.Append(String.Format(StackGuard.GetText(-1286728686), column5Text))
                            End If
                        End If
                    End If
                    ' Trailing slash characters are trimmed from the built text, and the lookup
                    ' result is closed before the next row's lookup reuses LoadedInstanceD.
                    _messageCaption = sb.ToString.TrimEnd("/"c)
                    CallByName(locationReader, StackGuard.GetText(-1286665711), CallType.Method)
                    If nIdx < 22 Then
                        y = 130 + nIdx * 60
                        x = 30
                    Else
                        y = 130 + (nIdx - 22) * 60
                        x = 1340
                    End If
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x), OffsetVertical(y))
                    ' The two remaining values share one format text and are drawn at x + 630 and
                    ' x + 980 in the same column as the built text.
                    _messageCaption = Format(rec(StackGuard.GetText(-1286659176)), StackGuard.GetText(-1286728671)) & String.Empty
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x + 630), OffsetVertical(y))
                    _messageCaption = Format(rec(StackGuard.GetText(-1286659180)), StackGuard.GetText(-1286728671)) & String.Empty
                    e.Graphics.DrawString(_messageCaption, _textFont, _textBrush, ComputeHeaderX(x + 980), OffsetVertical(y))
                Next
                CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.GetText(-1286665711), CallType.Method)
            End If
            Me.PrintWatermark(e)
            If _locationPage < _airportPages Then
                _locationPage += 1
                e.HasMorePages = True
                Exit Sub
            End If
            _printLocationPages = False
            If AppHelpers.LastPrintSection = StackGuard.GetText(-1286728655) Then e.HasMorePages = False Else e.HasMorePages = True
        ElseIf _printCodePages Then
            '
            ' Code pages, three columns
            If _aircraftCount <> 0 Then
                ' Sixty-six rows fit per page in three columns of 22 at x 30, 900 and 1771, each
                ' name 220 units right of its code; index 50 lands in the third column at y 130 +
                ' 6 * 60 = 490.
                Dim lastIndex As Integer = _aircraftData.Tables(0).Rows.Count - 1 - _codePage * 66
                If lastIndex > 65 Then lastIndex = 65
                For nIdx As Integer = 0 To lastIndex
                    Dim nRowIdx As Integer = nIdx + _codePage * 66
                    If nIdx < 22 Then
                        x = 30
                        y = 130 + nIdx * 60
                    ElseIf nIdx < 44 Then
                        x = 900
                        y = 130 + (nIdx - 22) * 60
                    Else
                        x = 1771
                        y = 130 + (nIdx - 44) * 60
                    End If
                    ' The code column must hold a value, since CStr of DBNull throws, while the
                    ' name column tolerates DBNull through ToString.
                    Dim codeText As String = CStr(_aircraftData.Tables(0).Rows(nRowIdx)(StackGuard.GetText(-1286662495)))
                    Dim nameText As String = _aircraftData.Tables(0).Rows(nRowIdx)(StackGuard.GetText(-1286662478)).ToString
                    e.Graphics.DrawString(codeText, _textFont, _textBrush, ComputeHeaderX(x), OffsetVertical(y))
                    e.Graphics.DrawString(nameText, _textFont, _textBrush, ComputeHeaderX(x + 220), OffsetVertical(y))
                Next
            End If
            Me.PrintWatermark(e)
            If _codePage < _aircraftPages Then
                _codePage += 1
                e.HasMorePages = True
                Exit Sub
            End If
            _printCodePages = False
            If AppHelpers.LastPrintSection = StackGuard.GetText(-1286662974) Then e.HasMorePages = False Else e.HasMorePages = True
        ElseIf _printFlights Then
            '
            ' Logbook pages, left and right halves
            If AppHelpers.HalfPageCount = -1 Then
                AppHelpers.HalfPageCount = 0
                If _pageCounter Mod 2 = 0 Then
                    e.HasMorePages = True
                    Exit Sub
                End If
            End If
            AppHelpers.HalfPageCount += 1
            ' The count then alternates, one call per half: odd values draw the left half of an
            ' entry spread and even values the right half.
            Select Case AppHelpers.HalfPageCount Mod 2
                Case 1
                    '
                    ' Draw alternating bands
                    If Not _invertColors Then
                        ' Eighteen alternating bands 54 units high start at design y 230, spaced
                        ' 53.888 apart and rounded with CInt, so the pair for nIdx 2 sits at 338
                        ' and 392. When colours are inverted the bands are left out entirely.
                        For nIdx As Integer = 0 To 16 Step 2
                            e.Graphics.FillRectangle(_lightBandBrush, New Rectangle(CInt(OffsetHorizontal(0)), CInt(OffsetVertical(CInt(nIdx * 53.888 + 230))), CInt(Me.ScaleHorizontal(2660)), CInt(ScaleVertical(54))))
                            e.Graphics.FillRectangle(_darkBandBrush, New Rectangle(CInt(OffsetHorizontal(0)), CInt(OffsetVertical(CInt((nIdx + 1) * 53.888 + 230))), CInt(Me.ScaleHorizontal(2660)), CInt(ScaleVertical(54))))
                        Next
                    End If
                    ' The left half repeats the shape, text and line reads with its own query
                    ' texts, positioning everything through OffsetHorizontal rather than
                    ' ComputeHeaderX, and leaves out gradient shapes when colours are inverted.
                    CallByName(_printCommand, StackGuard.GetText(-1286728639), CallType.Let, StackGuard.GetText(-1286728003))
                    CallByName(CallByName(_printCommand, StackGuard.GetText(-1286728614), CallType.Get)(StackGuard.GetText(-1286729234)), StackGuard.GetText(-1286659573), CallType.Let, StackGuard.GetText(-1286728617))
                    rs = CallByName(_printCommand, StackGuard.GetText(-1286728594), CallType.Get)
                    Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
                        Select Case CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7)
                            Case -1
                                e.Graphics.DrawRectangle(_borderPen, OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))), ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))))
                            Case 0
                                e.Graphics.FillRectangle(_textBrush, OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))), ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))))
                            Case 1
                                e.Graphics.FillRectangle(_lightBandBrush, OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))), ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))))
                            Case 2
                                e.Graphics.FillRectangle(_darkBandBrush, OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))), ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))))
                            Case 3
                                If Not _invertColors Then
                                    lrect = New Rectangle(CInt(OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3)))), CInt(OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4)))), CInt(Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5)))), CInt(ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6)))))
                                    lgbrush = New LinearGradientBrush(lrect, AppHelpers.PrimaryColor, AppHelpers.SecondaryColor, LinearGradientMode.Horizontal)
                                    e.Graphics.FillRectangle(lgbrush, lrect)
                                    lgbrush.Dispose()
                                End If
                        End Select
                    Loop
                    CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                    '
                    ' Get any text
                    CallByName(_printCommand, StackGuard.GetText(-1286728581), CallType.Let, StackGuard.GetText(-1286728173))
                    rs = CallByName(_printCommand, StackGuard.GetText(-1286728588), CallType.Get)
                    Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
                        If CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5) = 0 Then
                            e.Graphics.DrawString(CStr(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 6)), _valueFont, _textBrush, OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))))
                        Else
                            e.Graphics.DrawString(CStr(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 6)), _textFont, _textBrush, OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))))
                        End If
                    Loop
                    CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                    '
                    ' Get the lines
                    CallByName(_printCommand, StackGuard.GetText(-1286728319), CallType.Let, StackGuard.GetText(-1286728069))
                    rs = CallByName(_printCommand, StackGuard.GetText(-1286728294), CallType.Get)
                    Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
                        e.Graphics.DrawLine(Pens.Black, OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 2))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))))
                    Loop
                    CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                    ' The user name and the form icon mark the foot of the left half; when
                    ' inverting, the icon bitmap is replaced by a lighter copy and the original
                    ' disposed, and the bitmap drawn is disposed after use.
                    e.Graphics.DrawString(AppHelpers.UserName, _textFont, _textBrush, OffsetHorizontal(40), OffsetVertical(1310))
                    Dim imgIcon As Bitmap = Icon.ToBitmap
                    If _invertColors Then
                        Dim iconSource As Bitmap = imgIcon
                        imgIcon = ImageTools.ConvertToLight(iconSource)
                        iconSource.Dispose()
                    End If
                    e.Graphics.DrawImage(imgIcon, OffsetHorizontal(400), OffsetVertical(1360), Me.ScaleHorizontal(50), ScaleVertical(50))
                    imgIcon.Dispose()
                    '
                    ' Read the row layout
                    CallByName(_printCommand, StackGuard.GetText(-1286728297), CallType.Let, StackGuard.GetText(-1286728288))
                    ' Only the last row read survives the loop: ordinal 3 is the top of the first
                    ' entry row, 4 the number of rows, 5 the row height read as a Single, 6 a
                    ' width, and 7 to 9 the y positions of the page, carried and grand total
                    ' lines.
                    rs = CallByName(_printCommand, StackGuard.GetText(-1286728220), CallType.Get)
                    Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
                        oddRowTop = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))
                        oddRowCount = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))
                        oddRowHeight = CSng(CallByName(rs, StackGuard.GetText(-1286659481), CallType.Get, 5))
                        rowWidth = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))
                        oddPageTotalY = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))
                        oddCarriedTotalY = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 8))
                        oddGrandTotalY = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 9))
                    Loop
                    CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                    '
                    ' Print the entries
                    Dim cellText As String = String.Empty
                    Dim cellValue As String
                    Dim formatCode As String
                    Dim totalIndex As Integer
                    ' Entries start at _logbookRow, which the left half never moves; the right
                    ' half prints the same rows and then advances it. The bound check stops at the
                    ' end of the data: with 100 rows, _logbookRow 95 and ten layout rows, rowIdx 5
                    ' gives 101 > 100, so rows 95 to 99 print.
                    For rowIdx As Integer = 0 To oddRowCount - 1
                        If _logbookRow + rowIdx + 1 > _flightsData.Tables(0).Rows.Count Then Exit For
                        ' For every entry row the column definitions are queried again, one result
                        ' row per printed column, and that result is closed when the entry row is
                        ' done.
                        CallByName(_printCommand, StackGuard.GetText(-1286728207), CallType.Let, StackGuard.GetText(-1286728438))
                        rs = CallByName(_printCommand, StackGuard.GetText(-1286728374), CallType.Get)
                        totalIndex = 0
                        Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
                            formatCode = CStr(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 3))
                            cellText = String.Empty
                            ' The length of ordinal 8 sets how many source columns are read,
                            ' ordinal 6 yields the column names through a late-bound call given a
                            ' comma, and ordinal 5, when not null, holds an expression with
                            ' numbered placeholders.
                            Dim columnList As String = CStr(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 8))
                            Dim columnNames As String() = CType(CallByName(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 6), StackGuard.GetText(-1286607198), CallType.Get, ","c), String())
                            Dim expression As String = CStr(If(Not CallByName(rs, StackGuard.GetText(-1286659524), CallType.Get, 5), CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 5), String.Empty))
                            For partIdx As Integer = 1 To columnList.Length
                                cellText = CStr(_flightsData.Tables(0).Rows(_logbookRow + rowIdx)(columnNames(partIdx - 1)) & String.Empty)
                                If expression.Length <> 0 Then
                                    ' A placeholder is a fixed prefix text followed by the part
                                    ' number in a fixed format, and every occurrence is replaced
                                    ' with the raw cell text, unquoted.
                                    Dim placeholder As String = StackGuard.GetText(-1286607170) & Format(partIdx, StackGuard.GetText(-1286658787))
                                    expression = expression.Replace(placeholder, cellText)
                                End If
                            Next
                            If expression.Length <> 0 Then
                                ' With an expression, the filled-in text is evaluated by
                                ' JSUtil.Util.Eval and rendered with the invariant culture;
                                ' without one, cellValue is the last column read, so a definition
                                ' listing several columns and no expression shows only the last.
                                cellValue = Convert.ToString(JSUtil.Util.Eval(expression), CultureInfo.InvariantCulture)
                            Else
                                cellValue = cellText
                            End If
                            ' The format code chooses the rendering; a code that matches none of
                            ' the listed texts must be numeric, since it is converted with CInt
                            ' and passed to TextHelpers.FitText as the fitting width.
                            Select Case formatCode
                                Case StackGuard.GetText(-1286728377)
                                    ' Each row is drawn at rowIdx * oddRowHeight + oddRowTop,
                                    ' rounded by CInt: with top 230 and height 53.888, row 3 falls
                                    ' at 391.664, so 392.
                                    e.Graphics.DrawString(Format(cellValue, StackGuard.GetText(-1286644506)), _valueFont, _textBrush, OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))), OffsetVertical(CInt(rowIdx * oddRowHeight + oddRowTop)))
                                Case StackGuard.GetText(-1286728367)
                                    If cellValue <> String.Empty Then
                                        e.Graphics.DrawString(AppHelpers.FormatDecimalHours(Val(cellValue)), _valueFont, _textBrush, OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))), OffsetVertical(CInt(rowIdx * oddRowHeight + oddRowTop)))
                                    End If
                                Case StackGuard.GetText(-1286728341)
                                    If cellValue <> String.Empty Then
                                        e.Graphics.DrawString(Format(Convert.ToDateTime(cellValue), StackGuard.GetText(-1286637230)), _valueFont, _textBrush, OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))), OffsetVertical(CInt(rowIdx * oddRowHeight + oddRowTop)))
                                    End If
                                Case StackGuard.GetText(-1286728348)
                                    If cellValue <> String.Empty Then
                                        e.Graphics.DrawString(CStr(Val(cellValue)), _valueFont, _textBrush, OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))), OffsetVertical(CInt(rowIdx * oddRowHeight + oddRowTop)))
                                    End If
                                Case Else
                                    e.Graphics.DrawString(TextHelpers.FitText(cellValue, CInt(formatCode)), _valueFont, _textBrush, OffsetHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))), OffsetVertical(CInt(rowIdx * oddRowHeight + oddRowTop)))
                            End Select
                            ' A column with a total index above 0 adds Val of its value into
                            ' _pageTotals at that index; Val reads the leading number and gives 0
                            ' for empty text, so blank cells add nothing.
                            totalIndex = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))
                            If totalIndex > 0 Then _pageTotals(totalIndex) += Val(cellValue)
                        Loop
                        CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                    Next
                    '
                    ' Print the totals
                    totalIndex = 0
                    CallByName(_printCommand, StackGuard.GetText(-1286728322), CallType.Let, StackGuard.GetText(-1286728438))
                    ' The totals pass walks the same column definitions once per half, acting only
                    ' on columns with a total index above 0.
                    rs = CallByName(_printCommand, StackGuard.GetText(-1286727029), CallType.Get)
                    Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
                        totalIndex = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))
                        If totalIndex > 0 Then
                            formatCode = CStr(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 3))
                            cellValue = Convert.ToString(_pageTotals(totalIndex), CultureInfo.InvariantCulture)
                            ' The carried figure is the running total before this page; the
                            ' running total then absorbs the page total, and the page total
                            ' returns to 0 so the next half starts afresh. With a running 120.5
                            ' and a page 7.25, the three lines show 7.25, 120.5 and 127.75.
                            Dim previousTotal As Double = _runningTotals(totalIndex)
                            _runningTotals(totalIndex) += _pageTotals(totalIndex)
                            _pageTotals(totalIndex) = 0
                            Dim runningTotal As Double = _runningTotals(totalIndex)
                            Dim totalX As Integer = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))
                            Select Case formatCode
                                Case StackGuard.GetText(-1286728367)
                                    ' The three figures share one formatter chosen by the column's
                                    ' code: FormatDecimalHours, FormatHoursMinutesOrEmpty or plain
                                    ' Val text; a summed column whose code matches none of these
                                    ' prints no totals.
                                    e.Graphics.DrawString(AppHelpers.FormatDecimalHours(Val(cellValue)), _valueFont, _textBrush, OffsetHorizontal(totalX), OffsetVertical(oddPageTotalY))
                                    e.Graphics.DrawString(AppHelpers.FormatDecimalHours(Val(previousTotal)), _valueFont, _textBrush, OffsetHorizontal(totalX), OffsetVertical(oddCarriedTotalY))
                                    e.Graphics.DrawString(AppHelpers.FormatDecimalHours(Val(runningTotal)), _valueFont, _textBrush, OffsetHorizontal(totalX), OffsetVertical(oddGrandTotalY))
                                Case StackGuard.GetText(-1286728341)
                                    e.Graphics.DrawString(AppHelpers.FormatHoursMinutesOrEmpty(Val(cellValue)), _valueFont, _textBrush, OffsetHorizontal(totalX), OffsetVertical(oddPageTotalY))
                                    e.Graphics.DrawString(AppHelpers.FormatHoursMinutesOrEmpty(Val(previousTotal)), _valueFont, _textBrush, OffsetHorizontal(totalX), OffsetVertical(oddCarriedTotalY))
                                    e.Graphics.DrawString(AppHelpers.FormatHoursMinutesOrEmpty(Val(runningTotal)), _valueFont, _textBrush, OffsetHorizontal(totalX), OffsetVertical(oddGrandTotalY))
                                Case StackGuard.GetText(-1286728348)
                                    e.Graphics.DrawString(CStr(Val(cellValue)), _valueFont, _textBrush, OffsetHorizontal(totalX), OffsetVertical(oddPageTotalY))
                                    e.Graphics.DrawString(CStr(Val(previousTotal)), _valueFont, _textBrush, OffsetHorizontal(totalX), OffsetVertical(oddCarriedTotalY))
                                    e.Graphics.DrawString(CStr(Val(runningTotal)), _valueFont, _textBrush, OffsetHorizontal(totalX), OffsetVertical(oddGrandTotalY))
                            End Select
                        End If
                    Loop
                    CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                    Me.PrintWatermark(e)
                    ' The left half always asks for another page, because the matching right half
                    ' still has to print.
                    e.HasMorePages = True
                Case 0
                    '
                    ' Signature block
                    If SettingsAccess.Settings.Signature.Length > 0 Then
                        lrect = New Rectangle(CInt(ComputeHeaderX(2080)), CInt(OffsetVertical(1260)), CInt(Me.ScaleHorizontal(500)), CInt(ScaleVertical(100)))
                        If _invertColors Then
                            _signatureImage = ImageTools.ConvertToLight(_signatureImage)
                        End If
                        e.Graphics.DrawImage(_signatureImage, lrect)
                    End If
                    '
                    ' Draw alternating bands
                    If Not _invertColors Then
                        ' These are the same bands as on the left half, positioned through
                        ' ComputeHeaderX instead.
                        For nIdx As Integer = 0 To 16 Step 2
                            e.Graphics.FillRectangle(_lightBandBrush, New Rectangle(CInt(ComputeHeaderX(0)), CInt(OffsetVertical(CInt(nIdx * 53.888 + 230))), CInt(Me.ScaleHorizontal(2660)), CInt(ScaleVertical(54))))
                            e.Graphics.FillRectangle(_darkBandBrush, New Rectangle(CInt(ComputeHeaderX(0)), CInt(OffsetVertical(CInt((nIdx + 1) * 53.888 + 230))), CInt(Me.ScaleHorizontal(2660)), CInt(ScaleVertical(54))))
                        Next
                    End If
                    CallByName(_printCommand, StackGuard.GetText(-1286727036), CallType.Let, StackGuard.GetText(-1286728003))
                    CallByName(CallByName(_printCommand, StackGuard.GetText(-1286727023), CallType.Get)(StackGuard.GetText(-1286729234)), StackGuard.GetText(-1286659573), CallType.Let, StackGuard.GetText(-1286726998))
                    rs = CallByName(_printCommand, StackGuard.GetText(-1286727003), CallType.Get)
                    Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
                        Select Case CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7)
                            Case -1
                                e.Graphics.DrawRectangle(_borderPen, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))), ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))))
                            Case 0
                                e.Graphics.FillRectangle(_textBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))), ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))))
                            Case 1
                                e.Graphics.FillRectangle(_lightBandBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))), ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))))
                            Case 2
                                e.Graphics.FillRectangle(_darkBandBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))), ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))))
                            Case 3
                                If Not _invertColors Then
                                    lrect = New Rectangle(CInt(ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3)))), CInt(OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4)))), CInt(Me.ScaleHorizontal(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5)))), CInt(ScaleVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6)))))
                                    ' The right-half gradient runs from SecondaryColor to
                                    ' PrimaryColor, mirroring the left half.
                                    lgbrush = New LinearGradientBrush(lrect, AppHelpers.SecondaryColor, AppHelpers.PrimaryColor, LinearGradientMode.Horizontal)
                                    e.Graphics.FillRectangle(lgbrush, lrect)
                                    lgbrush.Dispose()
                                End If
                        End Select
                    Loop
                    CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                    '
                    ' Get any text
                    CallByName(_printCommand, StackGuard.GetText(-1286726978), CallType.Let, StackGuard.GetText(-1286728173))
                    rs = CallByName(_printCommand, StackGuard.GetText(-1286726965), CallType.Get)
                    Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
                        If CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5) = 0 Then
                            e.Graphics.DrawString(CStr(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 6)), _valueFont, _textBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))))
                        Else
                            e.Graphics.DrawString(CStr(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 6)), _textFont, _textBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))))
                        End If
                    Loop
                    CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                    '
                    ' Get the lines
                    CallByName(_printCommand, StackGuard.GetText(-1286726972), CallType.Let, StackGuard.GetText(-1286728069))
                    rs = CallByName(_printCommand, StackGuard.GetText(-1286726959), CallType.Get)
                    Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
                        e.Graphics.DrawLine(Pens.Black, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 2))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))), ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))), OffsetVertical(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 5))))
                    Loop
                    CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                    '
                    ' Read the row layout
                    CallByName(_printCommand, StackGuard.GetText(-1286726934), CallType.Let, StackGuard.GetText(-1286728288))
                    rs = CallByName(_printCommand, StackGuard.GetText(-1286726937), CallType.Get)
                    Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
                        ' The even layout set is read the same way, keeping only the values of the
                        ' last row returned.
                        evenRowTop = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 3))
                        evenRowCount = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))
                        evenRowHeight = CSng(CallByName(rs, StackGuard.GetText(-1286659481), CallType.Get, 5))
                        rowWidth = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 6))
                        evenPageTotalY = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))
                        evenCarriedTotalY = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 8))
                        evenGrandTotalY = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 9))
                    Loop
                    CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                    '
                    ' Print the entries
                    Dim cellText As String
                    Dim cellValue As String
                    Dim formatCode As String
                    Dim totalIndex As Integer
                    ' The right half prints the same entry rows as the left, bounded by
                    ' evenRowCount and the end of the data, with its own column definitions and
                    ' positions.
                    For rowIdx As Integer = 0 To evenRowCount - 1
                        If _logbookRow + rowIdx + 1 > _flightsData.Tables(0).Rows.Count Then Exit For
                        CallByName(_printCommand, StackGuard.GetText(-1286726928), CallType.Let, StackGuard.GetText(-1286728438))
                        rs = CallByName(_printCommand, StackGuard.GetText(-1286727155), CallType.Get)
                        totalIndex = 0
                        Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
                            formatCode = CStr(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 3))
                            cellText = String.Empty
                            Dim columnList As String = CStr(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 8))
                            Dim columnNames As String() = CType(CallByName(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 6), StackGuard.GetText(-1286607198), CallType.Get, ","c), String())
                            Dim expression As String = CStr(If(Not CallByName(rs, StackGuard.GetText(-1286659524), CallType.Get, 5), CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 5), String.Empty))
                            For partIdx As Integer = 1 To columnList.Length
                                cellText = CStr(_flightsData.Tables(0).Rows(_logbookRow + rowIdx)(columnNames(partIdx - 1)) & String.Empty)
                                If expression.Length <> 0 Then
                                    Dim placeholder As String = StackGuard.GetText(-1286607170) & Format(partIdx, StackGuard.GetText(-1286658787))
                                    expression = expression.Replace(placeholder, cellText)
                                End If
                            Next
                            If expression.Length <> 0 Then
                                cellValue = Convert.ToString(JSUtil.Util.Eval(expression), CultureInfo.InvariantCulture)
                            Else
                                cellValue = cellText
                            End If
                            Select Case formatCode
                                Case StackGuard.GetText(-1286728367)
                                    If cellValue <> String.Empty Then
                                        e.Graphics.DrawString(AppHelpers.FormatDecimalHours(Val(cellValue)), _valueFont, _textBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))), OffsetVertical(CInt(rowIdx * evenRowHeight + evenRowTop)))
                                    End If
                                Case StackGuard.GetText(-1286728377)
                                    If cellValue <> String.Empty Then
                                        e.Graphics.DrawString(Format(cellValue, StackGuard.GetText(-1286644506)), _valueFont, _textBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))), OffsetVertical(CInt(rowIdx * evenRowHeight + evenRowTop)))
                                    End If
                                Case StackGuard.GetText(-1286728341)
                                    If cellValue <> String.Empty Then
                                        e.Graphics.DrawString(Format(Convert.ToDateTime(cellValue), StackGuard.GetText(-1286637230)), _valueFont, _textBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))), OffsetVertical(CInt(rowIdx * evenRowHeight + evenRowTop)))
                                    End If
                                Case StackGuard.GetText(-1286728348)
                                    If cellValue <> String.Empty Then
                                        e.Graphics.DrawString(CStr(Val(cellValue)), _valueFont, _textBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))), OffsetVertical(CInt(rowIdx * evenRowHeight + evenRowTop)))
                                    End If
                                Case StackGuard.GetText(-1286727162)
                                    '
                                    ' Stored image for the entry
                                    If cellValue <> String.Empty AndAlso Val(cellValue) <> -1 Then
                                        lrect = New Rectangle(CInt(ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7)))), CInt(OffsetVertical(CInt((rowIdx - 0.5) * evenRowHeight + evenRowTop))), CInt(Me.ScaleHorizontal(500)), CInt(ScaleVertical(100)))
                                        CallByName(LoadedInstanceAE, StackGuard.GetText(-1286727152), CallType.Method, StackGuard.GetText(-1286607765), Val(cellValue))
                                        ' The logbook connection is opened only if it is closed, and
                                        ' it is closed again once the bytes are read.
                                        If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetText(-1286655805), CallType.Get) = ConnectionState.Closed Then
                                            CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetText(-1286653087), CallType.Method)
                                        End If
                                        Dim imageBytes As Byte() = CType(CallByName(LoadedInstanceAE, StackGuard.GetText(-1286727123), CallType.Get), Byte())
                                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetText(-1286653065), CallType.Method)
                                        ' The bytes are decoded through the Bitmap type converter
                                        ' and MakeTransparent is applied before drawing.
                                        Dim cellImage As Bitmap = CType(TypeDescriptor.GetConverter(GetType(Bitmap)).ConvertFrom(imageBytes), Bitmap)
                                        cellImage.MakeTransparent()
                                        If _invertColors Then
                                            Dim sourceImage As Bitmap = cellImage
                                            cellImage = ImageTools.ConvertToLight(sourceImage)
                                            ' ConvertToLight may hand back the same object, so the
                                            ' source is disposed only when a different bitmap came
                                            ' back, and the bitmap drawn is disposed afterwards.
                                            If sourceImage IsNot cellImage Then sourceImage.Dispose()
                                        End If
                                        e.Graphics.DrawImage(cellImage, lrect)
                                        cellImage.Dispose()
                                        cellImage = Nothing
                                    End If
                                Case Else
                                    e.Graphics.DrawString(TextHelpers.FitText(cellValue, CInt(formatCode)), _valueFont, _textBrush, ComputeHeaderX(CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))), OffsetVertical(CInt(rowIdx * evenRowHeight + evenRowTop)))
                            End Select
                            totalIndex = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))
                            If totalIndex > 0 Then _pageTotals(totalIndex) += Val(cellValue)
                        Loop
                        CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                    Next
                    '
                    ' Print the totals
                    totalIndex = 0
                    CallByName(_printCommand, StackGuard.GetText(-1286727130), CallType.Let, StackGuard.GetText(-1286728438))
                    rs = CallByName(_printCommand, StackGuard.GetText(-1286727117), CallType.Get)
                    Do While CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get))
                        totalIndex = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 4))
                        If totalIndex > 0 Then
                            formatCode = CStr(CallByName(rs, StackGuard.GetText(-1286659540), CallType.Get, 3))
                            ' The right half copies each page total straight into a Double, then
                            ' follows the same carried, running and reset sequence as the left
                            ' half.
                            Dim pageTotal As Double = _pageTotals(totalIndex)
                            Dim previousTotal As Double = _runningTotals(totalIndex)
                            _runningTotals(totalIndex) += _pageTotals(totalIndex)
                            _pageTotals(totalIndex) = 0
                            Dim runningTotal As Double = _runningTotals(totalIndex)
                            Dim totalX As Integer = CInt(CallByName(rs, StackGuard.GetText(-1286645818), CallType.Get, 7))
                            Select Case formatCode
                                Case StackGuard.GetText(-1286728367)
                                    e.Graphics.DrawString(AppHelpers.FormatDecimalHours(Val(pageTotal)), _valueFont, _textBrush, ComputeHeaderX(totalX), OffsetVertical(evenPageTotalY))
                                    e.Graphics.DrawString(AppHelpers.FormatDecimalHours(Val(previousTotal)), _valueFont, _textBrush, ComputeHeaderX(totalX), OffsetVertical(evenCarriedTotalY))
                                    e.Graphics.DrawString(AppHelpers.FormatDecimalHours(Val(runningTotal)), _valueFont, _textBrush, ComputeHeaderX(totalX), OffsetVertical(evenGrandTotalY))
                                Case StackGuard.GetText(-1286728341)
                                    e.Graphics.DrawString(AppHelpers.FormatHoursMinutesOrEmpty(Val(pageTotal)), _valueFont, _textBrush, ComputeHeaderX(totalX), OffsetVertical(evenPageTotalY))
                                    e.Graphics.DrawString(AppHelpers.FormatHoursMinutesOrEmpty(Val(previousTotal)), _valueFont, _textBrush, ComputeHeaderX(totalX), OffsetVertical(evenCarriedTotalY))
                                    e.Graphics.DrawString(AppHelpers.FormatHoursMinutesOrEmpty(Val(runningTotal)), _valueFont, _textBrush, ComputeHeaderX(totalX), OffsetVertical(evenGrandTotalY))
                                Case StackGuard.GetText(-1286728348)
                                    e.Graphics.DrawString(CStr(Val(pageTotal)), _valueFont, _textBrush, ComputeHeaderX(totalX), OffsetVertical(evenPageTotalY))
                                    e.Graphics.DrawString(CStr(Val(previousTotal)), _valueFont, _textBrush, ComputeHeaderX(totalX), OffsetVertical(evenCarriedTotalY))
                                    e.Graphics.DrawString(CStr(Val(runningTotal)), _valueFont, _textBrush, ComputeHeaderX(totalX), OffsetVertical(evenGrandTotalY))
                            End Select
                        End If
                    Loop
                    CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
                    Me.PrintWatermark(e)
                    ' The cursor moves past the rows both halves printed. While rows remain,
                    ' another left half follows, and _lastPrintDateText keeps a field of row
                    ' _logbookRow - 1, the last row printed.
                    _logbookRow += evenRowCount
                    If _logbookRow < _flightsData.Tables(0).Rows.Count Then
                        e.HasMorePages = True
                        _lastPrintDateText = CStr(_flightsData.Tables(0).Rows(_logbookRow - 1)(StackGuard.GetText(-1286645615)))
                        Exit Sub
                    End If
                    ' After the last row HasMorePages stays True and the flag is cleared, so the
                    ' next call reaches the back cover if its flag is set or ends the job in the
                    ' final Else.
                    e.HasMorePages = True
                    _printFlights = False
            End Select
        ElseIf _printBackCover Then
            '
            ' Back cover
            If _pageCounter Mod 2 = 0 Then
                e.HasMorePages = True
                Exit Sub
            End If
            lrect = New Rectangle(e.PageBounds.Left, e.PageBounds.Top, e.PageBounds.Right - e.PageBounds.Left, e.PageBounds.Bottom - e.PageBounds.Top)
            ' As on the front cover, the image is reloaded from its query and copied into a fresh
            ' Bitmap so the memory stream can be closed.
            If _coverImage IsNot Nothing Then _coverImage.Dispose()
            _coverImage = Nothing
            CallByName(_printCommand, StackGuard.GetText(-1286727092), CallType.Let, StackGuard.GetText(-1286727743))
            CallByName(CallByName(_printCommand, StackGuard.GetText(-1286727079), CallType.Get)(StackGuard.GetText(-1286729234)), StackGuard.GetText(-1286659573), CallType.Let, StackGuard.GetText(-1286651170))
            rs = CallByName(_printCommand, StackGuard.GetText(-1286727086), CallType.Get)
            If CBool(CallByName(rs, StackGuard.GetText(-1286665894), CallType.Get)) Then
                Dim coverBytes As Byte() = CType(CallByName(rs, StackGuard.GetText(-1286665919), CallType.Get, StackGuard.GetText(-1286664395)), Byte())
                Using coverStream As New MemoryStream(coverBytes)
                    Using coverSource As Image = Image.FromStream(coverStream)
                        _coverImage = New Bitmap(coverSource)
                    End Using
                End Using
            End If
            CallByName(rs, StackGuard.GetText(-1286665711), CallType.Method)
            Dim footerBrush As SolidBrush
            If _invertColors Then
                If _coverImage IsNot Nothing Then
                    Using lightCover As Bitmap = ImageTools.ConvertToLight(_coverImage)
                        e.Graphics.DrawImage(lightCover, lrect)
                    End Using
                End If
                footerBrush = New SolidBrush(Color.White)
            Else
                If _coverImage IsNot Nothing Then e.Graphics.DrawImage(_coverImage, lrect)
                footerBrush = New SolidBrush(Color.Gold)
            End If
            Dim footerFont As New Font(StackGuard.GetText(-1286650584), 16.0F, FontStyle.Bold Or FontStyle.Italic)
            ' The footer is drawn twice, first in _textBrush 5 design units right and 2 page units
            ' lower, then in gold or white; its y comes straight from the page bounds, 60 units
            ' above the bottom, not through OffsetVertical.
            e.Graphics.DrawString(StackGuard.GetText(-1286727057) & AppHelpers.UserName, footerFont, _textBrush, ComputeHeaderX(505), e.PageBounds.Bottom - 58)
            e.Graphics.DrawString(StackGuard.GetText(-1286727057) & AppHelpers.UserName, footerFont, footerBrush, ComputeHeaderX(500), e.PageBounds.Bottom - 60)
            footerBrush.Dispose()
            footerFont.Dispose()
            _printBackCover = False
            Me.PrintWatermark(e)
            If AppHelpers.LastPrintSection = StackGuard.GetText(-1286726784) Then e.HasMorePages = False Else e.HasMorePages = True
        Else
            ' With no section flag set the job ends here, which is also where a call lands once
            ' every section has finished.
            e.HasMorePages = False
        End If
    End Sub
#End Region
End Class
