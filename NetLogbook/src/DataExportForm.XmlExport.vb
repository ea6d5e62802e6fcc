' Writes logbook data to an XML file the user picks, in three sections that one button handler
' builds in order. For each section, a late-bound command object first reads a scalar that sizes
' the progress bar. It then swaps its command text and walks a row reader, writing one row element
' per record with one child element per column. In the first section a second command on the
' airfields connection looks up two keys per row through one reused parameter. The XmlTextWriter
' stays open across all three sections, and when SelectedIndex is below 2 the first two sections
' stop after 20 rows each.
Partial Public NotInheritable Class DataExportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the export button: it picks a date format, asks for a target file, then writes the
    ''' three sections in order. Nothing is written if the save dialog returns Cancel, and any other
    ''' dialog result goes ahead.
    ''' </summary>
    Private Sub ExportButtonClick2(sender As Object, e As EventArgs) Handles ButtonTab5.Click
        ' The warning only informs and the handler doesn't return here. The same SelectedIndex
        ' test later caps the first two sections at 20 rows each.
        If AppHelpers.SelectedIndex < 2 Then
            MessageBox.Show(StackGuard.GetString(-1286626680) + System.Environment.NewLine + System.Environment.NewLine + StackGuard.GetString(-1286626600), StackGuard.GetString(-1286620526), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ' cfs starts with a default format string and is replaced only when this dialog returns
        ' OK, so cancelling it still exports with the default. cfs formats the date column of the
        ' first two sections.
        Dim cft As New DateFormatDialog()
        Dim cfs As String = StackGuard.GetString(-1286665278)
        If cft.ShowDialog = Windows.Forms.DialogResult.OK Then
            cfs = cft.GetSelectedFormat()
        End If

        ' FileName is cleared so that no earlier choice is offered, and the dialog opens in the
        ' folder held by _initialDirectory.
        GetSaveDialog().InitialDirectory = _initialDirectory
        GetSaveDialog().FileName = String.Empty
        GetSaveDialog().DefaultExt = StackGuard.GetString(-1286626083)
        GetSaveDialog().Filter = StackGuard.GetString(-1286626089)
        ' With the prompt off, an existing file of the chosen name is deleted below without asking
        ' the user.
        GetSaveDialog().OverwritePrompt = False 'Ensure this is set
        If GetSaveDialog().ShowDialog <> DialogResult.Cancel Then
            ' The button is disabled before the Try so that a second click can't start an
            ' overlapping export while this one runs. The Finally block turns it back on.
            GetButtonTab5().Enabled = False
            ' The writer is declared outside the Try so that the Finally block can close it. It
            ' stays Nothing if a failure comes before the constructor, for example in the delete
            ' or in CreateInstance.
            Dim xmlTW As System.Xml.XmlTextWriter = Nothing
            Try
            ' The old file is removed first. The thread then pauses 500 ms and pumps messages
            ' before the writer creates the file again under the same name.
            If System.IO.File.Exists(GetSaveDialog().FileName) Then
                System.IO.File.Delete(GetSaveDialog().FileName)
                System.Threading.Thread.Sleep(500)
                ' DoEvents lets the form repaint during the pause. It also lets other queued
                ' events run while the export button is disabled.
                System.Windows.Forms.Application.DoEvents()
            End If
            Dim oRst, cOld, cRdr As Object, cw As Integer
            ' oRst and cOld are two instances of the same type, created by name from the host
            ' assembly and driven only through CallByName. Member names and argument types are
            ' therefore checked only at run time.
            oRst = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662555))
            ' Encoding.Unicode makes the file UTF-16, and the writer indents nested elements by
            ' four spaces.
            xmlTW = New System.Xml.XmlTextWriter(GetSaveDialog().FileName, System.Text.Encoding.Unicode)
            xmlTW.Formatting = System.Xml.Formatting.Indented
            xmlTW.Indentation = 4
            ' WriteStartDocument(True) marks the XML declaration as standalone.
            xmlTW.WriteStartDocument(True)
            ' The root element opened here closes at the last of the final two WriteEndElement
            ' calls. The first section element opened next closes right after its loop.
            xmlTW.WriteStartElement(StackGuard.GetString(-1286626301))
            xmlTW.WriteStartElement(StackGuard.GetString(-1286620453))
            ' The scalar read and the row query share oRst on the logbook connection. Only the
            ' command text changes between them.
            CallByName(oRst, StackGuard.GetString(-1286662393), CallType.Set, AppHelpers.GetLogbookConnection())
            CallByName(oRst, StackGuard.GetString(-1286662365), CallType.Let, StackGuard.GetString(-1286620439))
            ' The connection state is compared with ConnectionState.Closed, and only in that case
            ' is a method invoked on the connection. A connection in any other state is left as it
            ' is.
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286655805), CallType.Get) = ConnectionState.Closed Then CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665961), CallType.Method)
            ' The scalar plus 2 becomes the progress maximum because the row counter starts at 2.
            ' With 340 rows the bar runs from Value 2 to 341 against a maximum of 342. CInt throws
            ' if the sum doesn't fit in an Integer.
            GetImportProgress().Maximum = CInt(CallByName(oRst, StackGuard.GetString(-1286665045), CallType.Get) + 2)
            GetStatusLabel().Text = StackGuard.GetString(-1286620657)
            ' The connection gets the same call here that the Finally block uses to release it,
            ' between the scalar read and the row read. That is why its state is tested again
            ' before the reader is taken.
            CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665711), CallType.Method)
            ' Swapping the command text here makes oRst return rows instead of the scalar. The
            ' connection attached by the earlier Set call stays in place.
            CallByName(oRst, StackGuard.GetString(-1286662365), CallType.Let, StackGuard.GetString(-1286626496))
            cOld = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662555))
            CallByName(cOld, StackGuard.GetString(-1286662365), CallType.Let, StackGuard.GetString(-1286620405))
            ' cOld runs against the airfields connection, not the logbook one. Its lookups
            ' therefore run while the logbook row reader is still open on the other connection.
            CallByName(cOld, StackGuard.GetString(-1286662393), CallType.Set, AppHelpers.GetAirfieldsConnection())
            ' cOld gets a single 15-character NVarChar parameter on the airfields connection. Both
            ' per-row lookups reuse it, and only its value changes per row.
            CallByName(CallByName(cOld, StackGuard.GetString(-1286664214), CallType.Get), StackGuard.GetString(-1286654914), CallType.Method, StackGuard.GetString(-1286659390), SqlDbType.NVarChar, 15)
            ' This second call reaches the same named parameter through another member of cOld and
            ' sets one of its properties to 15.
            CallByName(CallByName(cOld, StackGuard.GetString(-1286627270), CallType.Get)(StackGuard.GetString(-1286659390)), StackGuard.GetString(-1286659352), CallType.Let, 15)
            If CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.GetString(-1286655805), CallType.Get) = ConnectionState.Closed Then CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.GetString(-1286665961), CallType.Method)
            Try
                ' Any exception from this call is discarded, so the export goes on with cOld as
                ' configured above whatever happens here.
                CallByName(cOld, StackGuard.GetString(-1286627251), CallType.Method)
            Catch ex As Exception
            End Try
            ' cw counts rows for the progress bar and starts at 2 to match the +2 on the maximum.
            cw = 2
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286655805), CallType.Get) = ConnectionState.Closed Then CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665961), CallType.Method)
            ' oRstEnum is the logbook row reader. Each pass calls its Boolean member to advance,
            ' and the loop stops when that returns false. Columns are read by zero-based ordinal,
            ' so the column order in the row query text must match these indexes.
            Dim oRstEnum As Object = CallByName(oRst, StackGuard.GetString(-1286665923), CallType.Get)
            While CallByName(oRstEnum, StackGuard.GetString(-1286665894), CallType.Get)
                ' Every record becomes one row element, and all three sections use the same
                ' element name for it. Its children follow a fixed order that differs from column
                ' order: columns 0 to 3, three lookup elements for column 26, column 4, three
                ' lookup elements for column 27, then columns 5 to 25.
                xmlTW.WriteStartElement(StackGuard.GetString(-1286626287))
                xmlTW.WriteStartElement(StackGuard.GetString(-1286637931))
                ' Column 5 is written here with the user's format cfs and again further down with
                ' a fixed format, so it appears twice in each row.
                xmlTW.WriteString(Format(CallByName(oRstEnum, StackGuard.GetString(-1286665156), CallType.Get, 5), cfs))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286661377))
                ' This is the pattern for nullable text columns. A Boolean check on the column
                ' decides whether anything is written, so a null value leaves an empty element
                ' rather than no element. Appending String.Empty turns the value into a String for
                ' WriteString.
                If Not CallByName(oRstEnum, StackGuard.GetString(-1286659524), CallType.Get, 0) Then xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286659540), CallType.Get, 0) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286619203))
                If Not CallByName(oRstEnum, StackGuard.GetString(-1286659524), CallType.Get, 1) Then xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286659540), CallType.Get, 1) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286619189))
                If Not CallByName(oRstEnum, StackGuard.GetString(-1286659524), CallType.Get, 2) Then xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286659540), CallType.Get, 2) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286657128))
                If Not CallByName(oRstEnum, StackGuard.GetString(-1286659524), CallType.Get, 3) Then xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286659540), CallType.Get, 3) & String.Empty)
                xmlTW.WriteEndElement()
                ' Column 26 is used only as a lookup key and is never written itself. An empty key
                ' skips the query and writes the three elements empty, so every row has the same
                ' set of children.
                If CallByName(oRstEnum, StackGuard.GetString(-1286627220), CallType.Get, 26) <> String.Empty Then
                    ' Only the value of the shared parameter changes per lookup. Its type and size
                    ' stay as set during setup.
                    CallByName(CallByName(cOld, StackGuard.GetString(-1286664214), CallType.Get)(StackGuard.GetString(-1286659390)), StackGuard.GetString(-1286659573), CallType.Let, CallByName(oRstEnum, StackGuard.GetString(-1286627220), CallType.Get, 26))
                    ' Each lookup takes a new reader from cOld.
                    cRdr = CallByName(cOld, StackGuard.GetString(-1286665923), CallType.Get)
                    Dim oRst2 As Object = cRdr
                    ' Only the first row the lookup returns is used. When it returns none, the
                    ' three elements are written empty.
                    Dim hasRow As Boolean = CallByName(oRst2, StackGuard.GetString(-1286665894), CallType.Method)
                    xmlTW.WriteStartElement(StackGuard.GetString(-1286626259))
                    ' Lookup columns 1 to 3 are written and column 0 of the lookup row is not
                    ' used. hasRow comes first in each test, so no column is read when the reader
                    ' has no current row.
                    If hasRow AndAlso Not CallByName(oRst2, StackGuard.GetString(-1286659524), CallType.Get, 1) Then xmlTW.WriteString(CallByName(oRst2, StackGuard.GetString(-1286659540), CallType.Get, 1) & String.Empty)
                    xmlTW.WriteEndElement()
                    xmlTW.WriteStartElement(StackGuard.GetString(-1286626243))
                    If hasRow AndAlso Not CallByName(oRst2, StackGuard.GetString(-1286659524), CallType.Get, 2) Then xmlTW.WriteString(CallByName(oRst2, StackGuard.GetString(-1286659540), CallType.Get, 2) & String.Empty)
                    xmlTW.WriteEndElement()
                    xmlTW.WriteStartElement(StackGuard.GetString(-1286626227))
                    If hasRow AndAlso Not CallByName(oRst2, StackGuard.GetString(-1286659524), CallType.Get, 3) Then xmlTW.WriteString(CallByName(oRst2, StackGuard.GetString(-1286659540), CallType.Get, 3) & String.Empty)
                    xmlTW.WriteEndElement()
                    ' oRst2 is only a second reference to cRdr. Clearing it leaves cRdr to be
                    ' released on the next line.
                    oRst2 = Nothing
                    ' This reader is closed before cOld runs again, either for column 27 or for
                    ' the next row, on the same airfields connection.
                    CallByName(cRdr, StackGuard.GetString(-1286665711), CallType.Method)
                Else
                    ' An empty key still writes the same three elements, with no content, keeping
                    ' the row's element set fixed.
                    xmlTW.WriteStartElement(StackGuard.GetString(-1286626259))
                    xmlTW.WriteEndElement()
                    xmlTW.WriteStartElement(StackGuard.GetString(-1286626243))
                    xmlTW.WriteEndElement()
                    xmlTW.WriteStartElement(StackGuard.GetString(-1286626227))
                    xmlTW.WriteEndElement()
                End If
                ' Column 4 sits between the two lookups in the output even though it comes before
                ' column 26 in the query.
                xmlTW.WriteStartElement(StackGuard.GetString(-1286635891))
                If Not CallByName(oRstEnum, StackGuard.GetString(-1286659524), CallType.Get, 4) Then xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286659540), CallType.Get, 4) & String.Empty)
                xmlTW.WriteEndElement()
                ' Same steps as the column 26 lookup, with column 27 as the key and three
                ' different element names.
                If CallByName(oRstEnum, StackGuard.GetString(-1286627220), CallType.Get, 27) <> String.Empty Then
                    CallByName(CallByName(cOld, StackGuard.GetString(-1286664214), CallType.Get)(StackGuard.GetString(-1286659390)), StackGuard.GetString(-1286659573), CallType.Let, CallByName(oRstEnum, StackGuard.GetString(-1286627220), CallType.Get, 27))
                    cRdr = CallByName(cOld, StackGuard.GetString(-1286665923), CallType.Get)
                    Dim oRst2 As Object = cRdr
                    ' This reader must also be released before the next row's lookup, because
                    ' cOld's readers share the airfields connection.
                    Dim hasRow As Boolean = CallByName(oRst2, StackGuard.GetString(-1286665894), CallType.Method)
                    xmlTW.WriteStartElement(StackGuard.GetString(-1286626214))
                    If hasRow AndAlso Not CallByName(oRst2, StackGuard.GetString(-1286659524), CallType.Get, 1) Then xmlTW.WriteString(CallByName(oRst2, StackGuard.GetString(-1286659540), CallType.Get, 1) & String.Empty)
                    xmlTW.WriteEndElement()
                    xmlTW.WriteStartElement(StackGuard.GetString(-1286626200))
                    If hasRow AndAlso Not CallByName(oRst2, StackGuard.GetString(-1286659524), CallType.Get, 2) Then xmlTW.WriteString(CallByName(oRst2, StackGuard.GetString(-1286659540), CallType.Get, 2) & String.Empty)
                    xmlTW.WriteEndElement()
                    xmlTW.WriteStartElement(StackGuard.GetString(-1286626202))
                    If hasRow AndAlso Not CallByName(oRst2, StackGuard.GetString(-1286659524), CallType.Get, 3) Then xmlTW.WriteString(CallByName(oRst2, StackGuard.GetString(-1286659540), CallType.Get, 3) & String.Empty)
                    xmlTW.WriteEndElement()
                    oRst2 = Nothing
                    CallByName(cRdr, StackGuard.GetString(-1286665711), CallType.Method)
                Else
                    xmlTW.WriteStartElement(StackGuard.GetString(-1286626214))
                    xmlTW.WriteEndElement()
                    xmlTW.WriteStartElement(StackGuard.GetString(-1286626200))
                    xmlTW.WriteEndElement()
                    xmlTW.WriteStartElement(StackGuard.GetString(-1286626202))
                    xmlTW.WriteEndElement()
                End If
                xmlTW.WriteStartElement(StackGuard.GetString(-1286634763))
                ' Columns 5 and 6 use a fixed format string rather than cfs, so these two elements
                ' don't change with the dialog choice.
                xmlTW.WriteString(Format(CallByName(oRstEnum, StackGuard.GetString(-1286665156), CallType.Get, 5), StackGuard.GetString(-1286637230)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286634757))
                xmlTW.WriteString(Format(CallByName(oRstEnum, StackGuard.GetString(-1286665156), CallType.Get, 6), StackGuard.GetString(-1286637230)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286626187))
                ' Columns 7 to 16 and 21 to 23 go through AppHelpers.FormatDecimalHours after a
                ' typed read, with no null check here, unlike the text columns.
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 7)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286625917))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 8)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286625901))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 9)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286625874))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 10)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286625860))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 11)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286625844))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 12)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286625826))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 13)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286625809))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 14)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286657495))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 15)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286657501))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 16)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286625793))
                ' Columns 17 to 20 are written straight from a different typed getter, with no
                ' null check and no String.Empty append.
                xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286645801), CallType.Get, 17))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286626048))
                xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286645801), CallType.Get, 18))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286626025))
                xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286645801), CallType.Get, 19))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286625992))
                xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286645801), CallType.Get, 20))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286634077))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 21)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286625969))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 22)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286625966))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 23)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286628097))
                ' Columns 24 and 25 go back to the nullable text pattern: the element is always
                ' written and stays empty for null.
                If Not CallByName(oRstEnum, StackGuard.GetString(-1286659524), CallType.Get, 24) Then xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286659540), CallType.Get, 24) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286636029))
                If Not CallByName(oRstEnum, StackGuard.GetString(-1286659524), CallType.Get, 25) Then xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286659540), CallType.Get, 25) & String.Empty)
                xmlTW.WriteEndElement()
                ' This closes the row element. Every column element above must be balanced for it
                ' to close the right one.
                xmlTW.WriteEndElement()
                ' Value is set before cw increments, so the first row shows 2. Under the cap the
                ' bar stops at 21.
                GetImportProgress().Value = cw
                cw += 1
                If AppHelpers.SelectedIndex < 2 Then
                    ' cw goes 2, 3, … and becomes 22 after the 20th row, so the loop exits there.
                    ' A capped export holds the first 20 rows of this section.
                    If cw > 21 Then Exit While
                End If
            End While
            ' The reader is dropped and the logbook connection released before the next section
            ' reuses oRst.
            oRstEnum = Nothing
            CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665711), CallType.Method)
            ' The airfields connection gets a different call here than the logbook connection
            ' does. cOld is not used after this section.
            CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.GetString(-1286653065), CallType.Method)
            ' This ends the first section. The second section's element opens next under the same
            ' root.
            xmlTW.WriteEndElement()
            xmlTW.WriteStartElement(StackGuard.GetString(-1286658391))
            ' The second section repeats the first one's steps: a scalar read sizes the bar, the
            ' connection is released and checked again, then the row query runs on the same oRst.
            CallByName(oRst, StackGuard.GetString(-1286662365), CallType.Let, StackGuard.GetString(-1286620293))
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286655805), CallType.Get) = ConnectionState.Closed Then CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665961), CallType.Method)
            GetImportProgress().Maximum = CInt(CallByName(oRst, StackGuard.GetString(-1286665045), CallType.Get) + 2)
            GetStatusLabel().Text = StackGuard.GetString(-1286621029)
            CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665711), CallType.Method)
            CallByName(oRst, StackGuard.GetString(-1286662365), CallType.Let, StackGuard.GetString(-1286621021))
            ' The counter is reset so the second section's progress starts at 2 again against its
            ' own maximum.
            cw = 2
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286655805), CallType.Get) = ConnectionState.Closed Then CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665961), CallType.Method)
            oRstEnum = CallByName(oRst, StackGuard.GetString(-1286665923), CallType.Get)
            While CallByName(oRstEnum, StackGuard.GetString(-1286665894), CallType.Get)
                xmlTW.WriteStartElement(StackGuard.GetString(-1286626287))
                xmlTW.WriteStartElement(StackGuard.GetString(-1286637931))
                ' In this section the date is column 0, formatted with cfs. Column 2 goes through
                ' FormatDecimalHours without a null check.
                xmlTW.WriteString(Format(CallByName(oRstEnum, StackGuard.GetString(-1286665156), CallType.Get, 0), cfs))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286667989))
                If Not CallByName(oRstEnum, StackGuard.GetString(-1286659524), CallType.Get, 1) Then xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286659540), CallType.Get, 1) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286625925))
                xmlTW.WriteString(AppHelpers.FormatDecimalHours(CallByName(oRstEnum, StackGuard.GetString(-1286645818), CallType.Get, 2)))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286620042))
                If Not CallByName(oRstEnum, StackGuard.GetString(-1286659524), CallType.Get, 3) Then xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286659540), CallType.Get, 3) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286657434))
                If Not CallByName(oRstEnum, StackGuard.GetString(-1286659524), CallType.Get, 4) Then xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286659540), CallType.Get, 4) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286624632))
                If Not CallByName(oRstEnum, StackGuard.GetString(-1286659524), CallType.Get, 5) Then xmlTW.WriteString(CallByName(oRstEnum, StackGuard.GetString(-1286659540), CallType.Get, 5) & String.Empty)
                xmlTW.WriteEndElement()
                ' This closes the row element. The section has six children per row, one for each
                ' of columns 0 to 5.
                xmlTW.WriteEndElement()
                GetImportProgress().Value = cw
                cw += 1
                If AppHelpers.SelectedIndex < 2 Then
                    ' The same 20-row cap applies here when SelectedIndex is below 2.
                    If cw > 21 Then Exit While
                End If
            End While
            oRstEnum = Nothing
            CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665711), CallType.Method)
            xmlTW.WriteEndElement()
            ' The third section follows the same scalar-then-rows steps but has no lookups.
            xmlTW.WriteStartElement(StackGuard.GetString(-1286662932))
            CallByName(oRst, StackGuard.GetString(-1286662365), CallType.Let, StackGuard.GetString(-1286621166))
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286655805), CallType.Get) = ConnectionState.Closed Then CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665961), CallType.Method)
            GetImportProgress().Maximum = CInt(CallByName(oRst, StackGuard.GetString(-1286665045), CallType.Get) + 2)
            GetStatusLabel().Text = StackGuard.GetString(-1286621088)
            CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665711), CallType.Method)
            CallByName(oRst, StackGuard.GetString(-1286662365), CallType.Let, StackGuard.GetString(-1286620791))
            cw = 2
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286655805), CallType.Get) = ConnectionState.Closed Then CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665961), CallType.Method)
            ' The third section has no row cap, so every row the query returns is written whatever
            ' SelectedIndex is.
            Dim oTowers As Object = CallByName(oRst, StackGuard.GetString(-1286665923), CallType.Get)
            While CallByName(oTowers, StackGuard.GetString(-1286665894), CallType.Get)
                xmlTW.WriteStartElement(StackGuard.GetString(-1286626287))
                ' Element names are reused across sections, and this one matches the element
                ' written for column 0 of the first section.
                xmlTW.WriteStartElement(StackGuard.GetString(-1286661377))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 0) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 0) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286662915))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 1) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 1) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286624614))
                ' Columns 2, 7 and 17 use typed getters and skip the String.Empty append. Column 7
                ' uses the same getter as the hours columns above but is written without
                ' FormatDecimalHours.
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 2) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286645801), CallType.Get, 2))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286662922))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 3) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 3) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286663161))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 4) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 4) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286663149))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 5) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 5) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286663916))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 6) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 6) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286663123))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 7) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286645818), CallType.Get, 7))
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286624606))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 8) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 8) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286624588))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 9) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 9) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286624551))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 10) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 10) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286661035))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 11) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 11) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286668285))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 12) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 12) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286624533))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 13) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 13) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286624527))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 14) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 14) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286624768))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 15) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 15) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286662765))
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 16) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286659540), CallType.Get, 16) & String.Empty)
                xmlTW.WriteEndElement()
                xmlTW.WriteStartElement(StackGuard.GetString(-1286663873))
                ' Column 17 uses a typed getter not used anywhere else in this handler, and is
                ' still null-checked first.
                If Not CallByName(oTowers, StackGuard.GetString(-1286659524), CallType.Get, 17) Then xmlTW.WriteString(CallByName(oTowers, StackGuard.GetString(-1286620818), CallType.Get, 17))
                xmlTW.WriteEndElement()
                xmlTW.WriteEndElement()
                ' Progress is counted as in the other sections, but no counter value ends this
                ' loop.
                GetImportProgress().Value = cw
                cw += 1
            End While
            oTowers = Nothing
            ' The logbook connection is released once the last section's rows are read.
            CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665711), CallType.Method)
            xmlTW.WriteEndElement()
            ' These two closes end the third section and then the root, leaving no open element
            ' for WriteEndDocument.
            xmlTW.WriteEndElement()
            xmlTW.WriteEndDocument()
            ' The file is complete once this returns. What follows only resets the form.
            xmlTW.Close()
            ' These resets run only when the export finishes without an exception. On failure the
            ' status text and progress bar keep their last state, though the Finally block still
            ' runs.
            Cursor = Cursors.Default
            GetStatusLabel().Text = String.Empty
            GetImportProgress().Visible = False
            Finally
                ' The button is enabled again and the connections and file are released however
                ' the run ends.
                GetButtonTab5().Enabled = True
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.GetString(-1286665711), CallType.Method)
                CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.GetString(-1286665711), CallType.Method)
                ' The Nothing test covers a failure before the writer was constructed, when there
                ' is no file handle to close.
                If xmlTW IsNot Nothing Then xmlTW.Close()
            End Try
        End If
    End Sub

End Class
