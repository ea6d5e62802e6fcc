' Writes an empty XML skeleton to a user-chosen .a3l file when ButtonTab2 is clicked. The file has
' a NetLogbook root holding three sections, ExRef, Meta_data and Events, and each section wraps
' one Table element whose child elements are all written with no content. No logbook records are
' read, so only element names reach the file. The button is disabled while the file is written and
' re-enabled at the end, whether or not the dialog was cancelled.
Partial Public NotInheritable Class DataExportForm
    Inherits System.Windows.Forms.Form

#Region "ButtonFilter"
    Private Sub ExportLogbook(sender As Object, e As EventArgs) Handles ButtonTab2.Click
        ' These settings are applied to the dialog that GetSaveDialog returns, and the later
        ' ShowDialog and FileName calls rely on getting that same dialog back.
        With GetSaveDialog()

            .InitialDirectory = _initialDirectory
            ' Clearing the name keeps an earlier choice from being offered again.
            .FileName = String.Empty
            .DefaultExt = "a3l"
            .Filter = "ARINC 633 EFS A3L Files | *.a3l"
            ' With no overwrite prompt, picking an existing file replaces it silently, because the
            ' writer below creates the file anew.
            .OverwritePrompt = False

        End With
        ' Only Cancel skips the export, so any other dialog result goes ahead with the chosen
        ' name.
        If GetSaveDialog().ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            GetButtonTab2().Enabled = False
            ' Encoding.Unicode is UTF-16, so the XML declaration written next names utf-16.
            Dim expfile As New Xml.XmlTextWriter(GetSaveDialog().FileName, System.Text.Encoding.Unicode)
            ' use Indenting to make it easier to read the resulting XML file
            expfile.Formatting = Xml.Formatting.Indented
            expfile.Indentation = 4
            ' Passing True adds standalone="yes" to the XML declaration.
            expfile.WriteStartDocument(True)
            ' Every element opened under this root must be closed, in reverse order, before the
            ' root closes near the end.
            expfile.WriteStartElement("NetLogbook")  'Start
            expfile.WriteStartElement("ExRef")
            expfile.WriteStartElement("Table")

            ' A start followed at once by an end writes a self-closing element such as <Column_Dom
            ' />, and every child in this method follows this pattern.
            expfile.WriteStartElement("Column_Dom")
            expfile.WriteEndElement()

            expfile.WriteStartElement("COL_Length")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Column_Dtype")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Column_Name")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Column_Key")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Column_Pkey")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Column_Fkey")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Column_Iso")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Acroname")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Acrocont")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Locname")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Loccont")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Currency")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Airframes")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Engines")
            expfile.WriteEndElement()

            expfile.WriteStartElement("CraftType")
            expfile.WriteEndElement()

            expfile.WriteStartElement("CustomFields")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Fileversion")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Field19")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Field20")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Field21")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Field22")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Field23")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Field24")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Field25")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Field26")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Field27")
            expfile.WriteEndElement()

            ' Closes must mirror opens: first Table, then ExRef. Dropping either would nest
            ' Meta_data inside the previous section.
            expfile.WriteEndElement()  'End TABLE.
            expfile.WriteEndElement() 'End Exref.

            expfile.WriteStartElement("Meta_data")
            expfile.WriteStartElement("Table")

            expfile.WriteStartElement("Column_Dom")
            expfile.WriteEndElement()

            expfile.WriteStartElement("ODBCQuery")
            expfile.WriteEndElement()

            expfile.WriteStartElement("OdbcCat")
            expfile.WriteEndElement()

            expfile.WriteStartElement("ExportTime")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Statistic")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Manufacturer")
            expfile.WriteEndElement()

            ' Closes the Table inside Meta_data.
            expfile.WriteEndElement()

            expfile.WriteEndElement()  'End Meta_data.

            ' Events follows the same section, then Table, then empty-children shape as the two
            ' sections above.
            expfile.WriteStartElement("Events")
            expfile.WriteStartElement("Table")

            expfile.WriteStartElement("COL_Length")
            expfile.WriteEndElement()

            expfile.WriteStartElement("Tabname")
            expfile.WriteEndElement()

            expfile.WriteStartElement("LogberryEvents")
            expfile.WriteEndElement()

            expfile.WriteStartElement("LogunityEvents")
            expfile.WriteEndElement()

            expfile.WriteStartElement("MyQslEvents")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField06")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField07")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField08")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField09")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField10")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField11")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField12")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField13")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField14")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField15")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField16")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField17")
            expfile.WriteEndElement()

            expfile.WriteStartElement("EventField18")
            expfile.WriteEndElement()

            ' Closes the Table inside Events.
            expfile.WriteEndElement()

            expfile.WriteEndElement() 'End Events.

            expfile.WriteEndElement() 'End NetLogbook.
            ' WriteEndDocument would also close any element still open, but every element is
            ' already closed here.
            expfile.WriteEndDocument()

            ' Close flushes the buffered XML to disk and releases the file.
            expfile.Close()

        End If
        ' This line is outside the If, so a cancelled dialog also leaves the button enabled.
        GetButtonTab2().Enabled = True
    End Sub

#End Region
End Class
